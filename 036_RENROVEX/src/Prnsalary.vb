' Prints or previews salary contract letters for the welviren records selected in the inherited
' grid. Both the print and preview handlers follow the same path: ProcessSelectedData collects the
' selected ids, and ProcessFromQuery loads each id into the shared tbl_Trnkkuwtdetail table and
' maps every row to a clsRptpkwtsalary object. The resulting ArrayList becomes the data source of
' an embedded RDLC report. That report is either sent to clsDirectPrinting or shown in a modal
' ReportViewer. The three Create functions only build empty DataTable schemas with per-column
' defaults.
Imports Microsoft.Reporting.WinForms

Public Class Prnsalary : Inherits clsPrintForm
    Friend tbl_Trnkkuwt As DataTable = CreateTblkkuwt()
    ''' <summary>
    ''' Accumulates the rows loaded for one print run. ProcessFromQuery clears it at the start of
    ''' each run, so rows from an earlier print or preview are not repeated.
    ''' </summary>
    Friend tbl_Trnkkuwtdetail As DataTable = CreateTblkkuwt()
    ''' <summary>
    ''' Each call builds a new table, so callers never share a schema instance. Defaults only apply
    ''' to rows created through NewRow or added without those fields.
    ''' </summary>
    Public Shared Function CreateTblkkuwt() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()

        tbl.Columns.Add(New DataColumn("welviren_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("position_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("date_in", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("date_out", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employee_personalid", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_name", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_address1", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_dateofbirth", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employee_gender", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_notelp1", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_idno", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("position_name", GetType(System.String)))

        tbl.Columns("welviren_id").DefaultValue = ""
        tbl.Columns("employee_id").DefaultValue = ""
        tbl.Columns("position_id").DefaultValue = ""
        ' Now is read once here, so every defaulted row of this table gets the table's creation
        ' time, not the time the row was added.
        tbl.Columns("date_in").DefaultValue = Now
        tbl.Columns("date_out").DefaultValue = Now
        tbl.Columns("employee_personalid").DefaultValue = ""
        tbl.Columns("employee_name").DefaultValue = ""
        tbl.Columns("employee_address1").DefaultValue = ""
        tbl.Columns("employee_dateofbirth").DefaultValue = Now
        tbl.Columns("employee_gender").DefaultValue = ""
        tbl.Columns("position_name").DefaultValue = ""
        tbl.Columns("employee_notelp1").DefaultValue = ""
        tbl.Columns("employee_idno").DefaultValue = ""
        Return tbl
    End Function
    ''' <summary>
    ''' Builds a per-line salary schema: one row per detail line, with decimal pay and allowance
    ''' columns that start at zero.
    ''' </summary>
    Public Shared Function CreateEmployeesalary() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()

        tbl.Columns.Add(New DataColumn("welviren_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("kkuwtdetail_line", GetType(System.Int32)))
        tbl.Columns.Add(New DataColumn("employee_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("kkuwtdetail_Name", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_dateofbirth", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employee_gender", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("kkuwtdetail_in", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("kkuwtdetail_out", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("gaji_pokok", GetType(System.Decimal)))
        tbl.Columns.Add(New DataColumn("transport", GetType(System.Decimal)))
        tbl.Columns.Add(New DataColumn("uang_makan", GetType(System.Decimal)))
        tbl.Columns.Add(New DataColumn("tunj_rj", GetType(System.Decimal)))
        tbl.Columns.Add(New DataColumn("tunj_ri", GetType(System.Decimal)))
        tbl.Columns.Add(New DataColumn("tunj_lahir", GetType(System.Decimal)))
        tbl.Columns.Add(New DataColumn("tunj_km", GetType(System.Decimal)))
        tbl.Columns.Add(New DataColumn("employee_notelp1", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_idno", GetType(System.String)))


        tbl.Columns("welviren_id").DefaultValue = ""
        ' DefaultValue converts the Integer 0 to the column's type, so the Decimal columns below
        ' also hold Decimal zero.
        tbl.Columns("kkuwtdetail_line").DefaultValue = 0
        tbl.Columns("employee_id").DefaultValue = ""
        tbl.Columns("kkuwtdetail_Name").DefaultValue = ""
        tbl.Columns("employee_gender").DefaultValue = ""
        tbl.Columns("employee_dateofbirth").DefaultValue = Now
        ' Date.Today carries no time part, unlike employee_dateofbirth, which defaults to Now with
        ' the current time of day.
        tbl.Columns("kkuwtdetail_in").DefaultValue = Date.Today
        tbl.Columns("kkuwtdetail_out").DefaultValue = Date.Today
        tbl.Columns("gaji_pokok").DefaultValue = 0
        tbl.Columns("transport").DefaultValue = 0
        tbl.Columns("uang_makan").DefaultValue = 0
        tbl.Columns("tunj_rj").DefaultValue = 0
        tbl.Columns("tunj_ri").DefaultValue = 0
        tbl.Columns("tunj_lahir").DefaultValue = 0
        tbl.Columns("tunj_km").DefaultValue = 0
        tbl.Columns("employee_notelp1").DefaultValue = ""
        tbl.Columns("employee_idno").DefaultValue = ""

        Return tbl
    End Function
    'employee by date periode
    Public Shared Function CreateTblKkuwtletter() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()

        ' The first thirteen columns match CreateTblkkuwt, so rows filled into this table can
        ' merge into tbl_Trnkkuwtdetail.
        tbl.Columns.Add(New DataColumn("welviren_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("position_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("date_in", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("date_out", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employee_personalid", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_name", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_address1", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_dateofbirth", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employee_gender", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_notelp1", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_idno", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("position_name", GetType(System.String)))
        ' The create and modify audit columns are extra here. Merging a table of this shape adds
        ' them to tbl_Trnkkuwtdetail, because Merge adds missing columns by default.
        tbl.Columns.Add(New DataColumn("welviren_createby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("welviren_createdate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("welviren_modifyby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("welviren_modifydate", GetType(System.DateTime)))

        tbl.Columns("welviren_id").DefaultValue = ""
        tbl.Columns("employee_id").DefaultValue = ""
        tbl.Columns("position_id").DefaultValue = ""
        tbl.Columns("date_in").DefaultValue = Now
        tbl.Columns("date_out").DefaultValue = Now
        tbl.Columns("employee_personalid").DefaultValue = ""
        tbl.Columns("employee_name").DefaultValue = ""
        tbl.Columns("employee_address1").DefaultValue = ""
        tbl.Columns("employee_dateofbirth").DefaultValue = Now
        tbl.Columns("employee_gender").DefaultValue = ""
        tbl.Columns("employee_notelp1").DefaultValue = ""
        tbl.Columns("employee_idno").DefaultValue = ""
        tbl.Columns("position_name").DefaultValue = ""
        tbl.Columns("welviren_createby").DefaultValue = ""
        tbl.Columns("welviren_createdate").DefaultValue = Now
        tbl.Columns("welviren_modifyby").DefaultValue = ""
        tbl.Columns("welviren_modifydate").DefaultValue = Now
        Return tbl
    End Function

    ''' <summary>
    ''' Raised by the base print form. It stops silently when ProcessFromQuery returns Nothing,
    ''' because the error has already been shown to the user.
    ''' </summary>
    Public Sub uiTrnkkuwtdetail_Print(ByVal sender As System.Object) Handles MyBase.Print
        Dim myDirectPrinting As New clsDirectPrinting
        Dim a As System.Reflection.Assembly
        Dim AssemblyName As String
        Dim X As Collection
        Dim Ds As ArrayList
        Dim Objds As ArrayList
        Dim lcReport As LocalReport = New LocalReport()
        Dim reportdatasource As ReportDataSource = New ReportDataSource()

        Ds = New ArrayList
        Objds = New ArrayList
        X = New Collection
        a = Me.GetType.Assembly
        AssemblyName = ""

        ' DataRows is the inherited selection. An exception in ProcessSelectedData is not caught
        ' anywhere in this class.
        X = ProcessSelectedData(DataRows)
        Ds = ProcessFromQuery(X)
        If Ds Is Nothing Then Exit Sub

        ' A manifest resource name is the assembly's root namespace followed by the file name. The
        ' data source name must equal the dataset name declared inside the RDLC, or the report
        ' finds no data.
        AssemblyName = "ADMMSTkkuwt.rptpkwtsalary.rdlc"
        reportdatasource.Name = "ADMMSTkkuwt_Datasource_clsRptpkwtsalary"
        reportdatasource.Value = Ds
        ' GetManifestResourceStream returns Nothing when the name matches no embedded resource, so
        ' a wrong name fails when the definition is loaded.
        lcReport.LoadReportDefinition(a.GetManifestResourceStream(AssemblyName))
        lcReport.EnableExternalImages = True
        lcReport.EnableHyperlinks = True
        ' Passes an empty parameter array, so the report must not require any parameters.
        lcReport.SetParameters(New ReportParameter() {})
        lcReport.DataSources.Clear()
        lcReport.DataSources.Add(reportdatasource)
        ' The LocalReport is fully configured before this call; the rendering and printing are
        ' done by clsDirectPrinting.
        myDirectPrinting.GenerateReport(lcReport)
    End Sub
    ''' <summary>
    ''' Builds a throwaway form around a ReportViewer, filled by the same two-step data path as the
    ''' print handler.
    ''' </summary>
    Public Sub uiTrnkkuwtdetail_Preview(ByVal sender As Object) Handles MyBase.PrintPreview
        Dim frm As New Form
        Dim myrptviewer As New ReportViewer
        Dim a As System.Reflection.Assembly
        Dim AssemblyName As String
        Dim X As Collection
        Dim Ds As ArrayList
        Dim Objds As ArrayList
        Ds = New ArrayList
        Objds = New ArrayList
        X = New Collection
        Dim reportdatasource As ReportDataSource = New ReportDataSource()
        a = Me.GetType.Assembly
        AssemblyName = ""

        X = ProcessSelectedData(DataRows)
        Ds = ProcessFromQuery(X)
        If Ds Is Nothing Then Exit Sub

        ' This resource name and data source name must match an RDLC embedded in this assembly and
        ' the dataset declared inside it.
        AssemblyName = "ZALTEBEX.rptpkwtsalary.rdlc"
        reportdatasource.Name = "ZALTEBEX_Datasource_clsRptpkwtsalary"
        reportdatasource.Value = Ds
        myrptviewer.LocalReport.LoadReportDefinition(a.GetManifestResourceStream(AssemblyName))
        myrptviewer.LocalReport.EnableExternalImages = True
        myrptviewer.LocalReport.EnableHyperlinks = True
        myrptviewer.LocalReport.DataSources.Clear()
        myrptviewer.LocalReport.DataSources.Add(reportdatasource)
        ' RefreshReport is required after changing the data sources, otherwise the viewer renders
        ' nothing.
        myrptviewer.RefreshReport()
        frm.SuspendLayout()
        frm.Controls.Remove(myrptviewer)
        frm.ResumeLayout()
        frm.Controls.Add(myrptviewer)
        myrptviewer.Dock = DockStyle.Fill
        frm.Width = 800
        frm.Height = 600
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.ShowInTaskbar = False
        ' ShowDialog blocks until the user closes the preview and owns it to FRMui. A form shown
        ' this way is not disposed on close, hence the explicit Dispose next.
        frm.ShowDialog(FRMui)
        frm.Dispose()
    End Sub
    ''' <summary>
    ''' Returns a 1-based Collection with one welviren_id per selected grid row. No key is given,
    ''' so selecting the same id twice keeps both.
    ''' </summary>
    Public Function ProcessSelectedData(ByVal rows As DataGridViewSelectedRowCollection) As Collection
        Dim i As Integer
        Dim id As String

        ProcessSelectedData = New Collection
        For i = 0 To DataRows.Count - 1
            ' A DBNull cell makes CStr throw here. This loop has no Try, unlike ProcessFromQuery.
            id = CStr(DataRows.Item(i).Cells("welviren_id").Value)
            ProcessSelectedData.Add(id, Nothing, Nothing, Nothing)
        Next
    End Function
    ''' <summary>
    ''' Loads each selected record and turns every row into a report object. Any exception is
    ''' shown in a message box and Nothing is returned, so no partial list is printed.
    ''' </summary>
    Public Function ProcessFromQuery(ByVal ids As Collection) As ArrayList
        Dim i As Integer
        Dim prevHeader As String
        Dim numrows As Integer
        Dim Objds As RENROVEX.Datasource.clsRptpkwtsalary
        ' dt_employee is reused for every id. Its audit-column schema is what Merge carries into
        ' the detail table.
        Dim dt_employee As DataTable = CreateTblKkuwtletter()
        Dim dt_salaryletter As DataTable = CreateTblKkuwtletter()
        ProcessFromQuery = New ArrayList
        prevHeader = ""
        Try
            ' Clears rows but keeps any columns added by earlier merges.
            tbl_Trnkkuwtdetail.Clear()
            ' The Collection is 1-based. With no ids, nothing is filled and an empty ArrayList is
            ' returned, so the report prints with no rows rather than aborting.
            For i = 1 To ids.Count
                DataFill(dt_employee, "welviren_SelectPrint", CStr(ids(i)), "")
                ' The detail table has no primary key, so Merge appends rows instead of matching
                ' them. An id that was selected twice therefore yields its rows twice.
                tbl_Trnkkuwtdetail.Merge(dt_employee)
            Next
            For i = 0 To tbl_Trnkkuwtdetail.Rows.Count - 1
                Objds = New RENROVEX.Datasource.clsRptpkwtsalary
                If prevHeader = clsUtil.IsDbNull(tbl_Trnkkuwtdetail.Rows(i)("welviren_id"), "") Then numrows = numrows Else numrows = 2
                With Objds
                    ' No null default is given here, so a null welviren_id fails in CStr and goes
                    ' to the Catch.
                    .welviren_id = CStr(tbl_Trnkkuwtdetail.Rows(i)("welviren_id"))
                    .employee_id = CStr(clsUtil.IsDbNull(tbl_Trnkkuwtdetail.Rows(i)("employee_id"), ""))
                    .employee_Name = CStr(clsUtil.IsDbNull(tbl_Trnkkuwtdetail.Rows(i)("employee_name"), ""))
                    ' A null date becomes Nothing, which for Date is Date.MinValue. The string
                    ' formatting below tests for exactly that value.
                    .date_in = If(Convert.IsDBNull(tbl_Trnkkuwtdetail.Rows(i)("date_in")), Nothing, CDate(tbl_Trnkkuwtdetail.Rows(i)("date_in")))
                    .date_out = If(Convert.IsDBNull(tbl_Trnkkuwtdetail.Rows(i)("date_out")), Nothing, CDate(tbl_Trnkkuwtdetail.Rows(i)("date_out")))
                    ' employee_religion is in neither created schema. It can only be read if
                    ' DataFill adds that column to dt_employee; otherwise the lookup throws and
                    ' the Catch ends the whole run.
                    .employee_religion = CStr(clsUtil.IsDbNull(tbl_Trnkkuwtdetail.Rows(i)("employee_religion"), ""))
                    .position_name = CStr(clsUtil.IsDbNull(tbl_Trnkkuwtdetail.Rows(i)("position_name"), ""))
                    .employee_personalid = CStr(clsUtil.IsDbNull(tbl_Trnkkuwtdetail.Rows(i)("employee_personalid"), ""))
                    .employee_address1 = CStr(clsUtil.IsDbNull(tbl_Trnkkuwtdetail.Rows(i)("employee_address1"), ""))
                    .employee_gender = CStr(clsUtil.IsDbNull(tbl_Trnkkuwtdetail.Rows(i)("employee_gender"), ""))
                    .employee_notelp1 = CStr(clsUtil.IsDbNull(tbl_Trnkkuwtdetail.Rows(i)("employee_notelp1"), ""))
                    ' Unlike date_in and date_out, a null birth date is not mapped to MinValue.
                    ' The substitute "" reaches CDate, which throws and aborts the run through the
                    ' Catch.
                    .employee_dateofbirth = CDate(clsUtil.IsDbNull(tbl_Trnkkuwtdetail.Rows(i)("employee_dateofbirth"), ""))
                    ' Builds day, two spaces, month2bulan of the month number, two spaces, year.
                    ' Integer-to-string adds no padding, so a day of 5 gives "5", not "05".
                    .welviren_sdate = CType(.employee_dateofbirth.Day, String) + "  " + clsUtil.month2bulan(.employee_dateofbirth.Month) + "  " + CType(.employee_dateofbirth.Year, String)
                    ' A missing start date yields an empty string instead of a formatted MinValue.
                    ' The end date below works the same way.
                    .welviren_datestart = If(.date_in = Date.MinValue, "", CType(.date_in.Day, String) + "  " + clsUtil.month2bulan(.date_in.Month) + "  " + CType(.date_in.Year, String))
                    .welviren_dateend = If(.date_out = Date.MinValue, "", CType(.date_out.Day, String) + "  " + clsUtil.month2bulan(.date_out.Month) + "  " + CType(.date_out.Year, String))
                End With
                ' Remembers this row's id for the comparison at the top of the next iteration.
                prevHeader = CStr(clsUtil.IsDbNull(tbl_Trnkkuwtdetail.Rows(i)("welviren_id"), ""))
                ProcessFromQuery.Add(Objds)
            Next i
        Catch ex As Exception
            ' The message shows only the exception text, so it does not say which id failed.
            ' Returning Nothing makes both handlers skip the report entirely.
            MessageBox.Show(ex.Message, "Print welviren ", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Return Nothing
        End Try
    End Function
End Class
