' Builds and shows two employee reports from rows selected in a grid: one of employee transfers,
' and one of employee exits with asset details. In each class, the Print and PrintPreview events
' raised by clsPrintForm run the same chain. ProcessSelectedData collects employee_id values from
' the base class's DataRows, and a query method fills a DataTable per id through DataFill and maps
' each row onto a data object in an ArrayList. That list becomes the data source of an RDLC report
' embedded in the assembly. Print hands a LocalReport to clsDirectPrinting.GenerateReport, while
' Preview shows a ReportViewer in a modal form owned by FRMui.
Imports System.Windows.Forms
Imports System.Data
Imports System.Collections
Imports System.Reflection
Imports Microsoft.VisualBasic
Imports EMPMUTASI.Datasource
Imports Microsoft.Reporting.WinForms

''' <summary>
''' Transfer report: Print and PrintPreview share one data path and one report definition,
''' rptEmployeeDetail.rdlc, bound to clsMstEmployee objects; only Print also sets the imageURL
''' parameter.
''' </summary>
Public Class PrnEmployeeReport
     Inherits clsPrintForm

    ''' <summary>
    ''' Handed to the report as its imageURL parameter when printing directly.
    ''' </summary>
    Dim pturl As String


    ''' <summary>
    ''' Returns a new, empty table with a fixed schema for pkwt header rows; each call builds a
    ''' separate instance, so one caller's changes never reach another's table.
    ''' </summary>
    Public Shared Function CreateTblPkwt() As DataTable
        Dim tbl As DataTable
        tbl = New DataTable()
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("pkwt_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("pkwt_date", GetType(Date)))
        tbl.Columns.Add(New DataColumn("pkwt_desc", GetType(String)))
        tbl.Columns.Add(New DataColumn("department_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("pkwt_createdate", GetType(Date)))
        tbl.Columns.Add(New DataColumn("pkwt_createby", GetType(String)))
        tbl.Columns.Add(New DataColumn("pkwt_modifydate", GetType(Date)))
        tbl.Columns.Add(New DataColumn("pkwt_modifyby", GetType(String)))


        tbl.Columns("pkwt_id").DefaultValue = ""
        ' Now is read once here, so every row later added without a value gets the table's
        ' creation time, not its insert time; a table made at 09:00 and filled at 09:05 stamps
        ' 09:00.
        tbl.Columns("pkwt_date").DefaultValue = Now
        tbl.Columns("pkwt_desc").DefaultValue = ""
        tbl.Columns("department_id").DefaultValue = ""
        tbl.Columns("pkwt_createdate").DefaultValue = Now
        tbl.Columns("pkwt_createby").DefaultValue = ""
        tbl.Columns("pkwt_modifydate").DefaultValue = Now
        tbl.Columns("pkwt_modifyby").DefaultValue = ""

        Return tbl
    End Function
    ''' <summary>
    ''' Returns a new empty table with text columns pkwt_id, tahun, bulan and no, employee details,
    ''' and Decimal amount columns; no primary key is set, so duplicate rows are accepted.
    ''' </summary>
    Public Shared Function CreateEmployeesalary() As DataTable
        Dim tbl As DataTable
        tbl = New DataTable()
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("pkwt_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("tahun", GetType(String)))
        tbl.Columns.Add(New DataColumn("bulan", GetType(String)))
        tbl.Columns.Add(New DataColumn("no", GetType(String)))

        tbl.Columns.Add(New DataColumn("pkwt_date", GetType(Date)))
        tbl.Columns.Add(New DataColumn("employee_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("pkwtdetail_Name", GetType(String)))
        tbl.Columns.Add(New DataColumn("employee_dateofbirth", GetType(Date)))
        tbl.Columns.Add(New DataColumn("employee_gender", GetType(String)))
        tbl.Columns.Add(New DataColumn("pkwtdetail_in", GetType(Date)))
        tbl.Columns.Add(New DataColumn("pkwtdetail_out", GetType(Date)))
        tbl.Columns.Add(New DataColumn("gaji_pokok", GetType(Decimal)))
        tbl.Columns.Add(New DataColumn("transport", GetType(Decimal)))
        tbl.Columns.Add(New DataColumn("uang_makan", GetType(Decimal)))
        tbl.Columns.Add(New DataColumn("tunj_rj", GetType(Decimal)))
        tbl.Columns.Add(New DataColumn("tunj_ri", GetType(Decimal)))
        tbl.Columns.Add(New DataColumn("tunj_lahir", GetType(Decimal)))
        tbl.Columns.Add(New DataColumn("tunj_km", GetType(Decimal)))
        tbl.Columns.Add(New DataColumn("employee_notelp1", GetType(String)))
        tbl.Columns.Add(New DataColumn("employee_idno", GetType(String)))
        tbl.Columns.Add(New DataColumn("employee_religion", GetType(String)))
        tbl.Columns.Add(New DataColumn("race_name", GetType(String)))


        tbl.Columns("pkwt_id").DefaultValue = ""
        tbl.Columns("tahun").DefaultValue = ""
        tbl.Columns("bulan").DefaultValue = ""
        tbl.Columns("no").DefaultValue = ""
        tbl.Columns("pkwt_date").DefaultValue = Now
        tbl.Columns("employee_id").DefaultValue = ""
        tbl.Columns("pkwtdetail_Name").DefaultValue = ""
        tbl.Columns("employee_gender").DefaultValue = ""
        tbl.Columns("employee_dateofbirth").DefaultValue = Now
        ' Date.Today carries a midnight time, unlike the Now defaults above, so two default
        ' pkwtdetail_in values made on the same day compare equal.
        tbl.Columns("pkwtdetail_in").DefaultValue = Date.Today
        tbl.Columns("pkwtdetail_out").DefaultValue = Date.Today
        ' The Integer 0 becomes the default for Decimal columns; DataColumn converts a default
        ' value to the column's DataType, so new rows hold a Decimal zero.
        tbl.Columns("gaji_pokok").DefaultValue = 0
        tbl.Columns("transport").DefaultValue = 0
        tbl.Columns("uang_makan").DefaultValue = 0
        tbl.Columns("tunj_rj").DefaultValue = 0
        tbl.Columns("tunj_ri").DefaultValue = 0
        tbl.Columns("tunj_lahir").DefaultValue = 0
        tbl.Columns("tunj_km").DefaultValue = 0
        tbl.Columns("employee_notelp1").DefaultValue = ""
        tbl.Columns("employee_idno").DefaultValue = ""
        tbl.Columns("employee_religion").DefaultValue = ""
        tbl.Columns("race_name").DefaultValue = ""


        Return tbl
    End Function

    ''' <summary>
    ''' Prints the selected employees without a preview: the data is gathered as in Preview, then
    ''' SetParameters supplies imageURL before the data source is attached and the LocalReport goes
    ''' to clsDirectPrinting.
    ''' </summary>
    Public Sub uiTrnpkwtdetail_Print(ByVal sender As Object) Handles MyBase.Print

        Dim printingClass As New clsDirectPrinting
        Dim lclReport As New LocalReport
        Dim uri As ReportDataSourceCollection
        Dim listQuery, listQuery_Detail As New ArrayList
        Dim criterias As ReportParameter
        Dim thisAssembly As Assembly = Me.GetType.Assembly
        Dim rptDataSource As ReportDataSource
        Dim strRptName As String = ""
        Dim listID As New Collection


        ' imageURL must be a parameter declared in rptEmployeeDetail.rdlc; LocalReport rejects
        ' parameter names that its definition does not declare.
        criterias = New ReportParameter("imageURL", pturl)
        ' Order matters: ids come from the grid selection first, and ProcessFromQuery turns them
        ' into the object list the report reads.
        listID = ProcessSelectedData(DataRows)
        listQuery = ProcessFromQuery(listID)

        ' Manifest resource names join the root namespace and the file name; if this string
        ' matches no embedded resource, GetManifestResourceStream returns Nothing and loading the
        ' definition fails.
        strRptName = "EMPMUTASI.rptEmployeeDetail.rdlc"

        rptDataSource = New ReportDataSource()
        ' Must equal the dataset name inside the RDLC, or rendering fails with a message that no
        ' data source was supplied for that dataset.
        rptDataSource.Name = "EMPMUTASI_Datasource_clsMstEmployee"
        rptDataSource.Value = listQuery
        lclReport.LoadReportDefinition(thisAssembly.GetManifestResourceStream(strRptName))
        ' External images must be enabled for the report to load a picture from a path or URL such
        ' as the imageURL value.
        lclReport.EnableExternalImages = True
        lclReport.EnableHyperlinks = True
        ' SetParameters has to follow LoadReportDefinition, because parameters are checked against
        ' the loaded definition.
        lclReport.SetParameters(New ReportParameter() {criterias})
        lclReport.DataSources.Clear()
        lclReport.DataSources.Add(rptDataSource)

        printingClass.GenerateReport(lclReport)
    End Sub


    ''' <summary>
    ''' Builds the same report in a ReportViewer and shows it in a temporary 800x600 dialog; no
    ''' report parameters are set on this path.
    ''' </summary>
    Public Sub uiTrnpkwtdetail_Preview(ByVal sender As Object) Handles MyBase.PrintPreview
        Dim listQuery, listQuery_Detail As New ArrayList
        Dim listID As New Collection
        Dim lclForm As New Form()
        Dim lclReport As New ReportViewer()
        Dim thisAssembly As Assembly = Me.GetType.Assembly
        Dim rptDataSource As ReportDataSource
        Dim uri As ReportDataSourceCollection
        Dim strRptName As String = ""

        listID = ProcessSelectedData(DataRows)
        listQuery = ProcessFromQuery(listID)

        strRptName = "EMPMUTASI.rptEmployeeDetail.rdlc"

        rptDataSource = New ReportDataSource()
        rptDataSource.Name = "EMPMUTASI_Datasource_clsMstEmployee"
        rptDataSource.Value = listQuery

        lclReport.LocalReport.LoadReportDefinition(thisAssembly.GetManifestResourceStream(strRptName))
        lclReport.LocalReport.EnableExternalImages = True
        lclReport.LocalReport.EnableHyperlinks = True
        lclReport.LocalReport.DataSources.Clear()
        lclReport.LocalReport.DataSources.Add(rptDataSource)
        ' Called after the data source is attached, so the viewer renders the bound list rather
        ' than an empty report.
        lclReport.RefreshReport()

        lclForm.SuspendLayout()
        lclForm.Controls.Remove(lclReport)
        lclForm.ResumeLayout()

        lclForm.Controls.Add(lclReport)
        lclReport.Dock = DockStyle.Fill
        lclForm.Width = 800
        lclForm.Height = 600
        lclForm.StartPosition = FormStartPosition.CenterScreen
        lclForm.ShowInTaskbar = False
        ' ShowDialog blocks until the user closes the preview; a form shown modally is not
        ' disposed on close, so the explicit Dispose releases the form and the viewer inside it.
        lclForm.ShowDialog(FRMui)
        lclForm.Dispose()

    End Sub

    ''' <summary>
    ''' Reads employee_id from each row of the base class's DataRows, in the collection's order,
    ''' into a VB Collection; with three selected rows the result holds three ids at positions 1 to
    ''' 3.
    ''' </summary>
    Public Function ProcessSelectedData(ByVal rows As DataGridViewSelectedRowCollection) As Collection

        Dim i As Integer
        Dim strKey As String
        Dim u As New Collection

        For i = 0 To DataRows.Count - 1
            ' Value is an Object converted to String at run time, so a DBNull cell throws
            ' InvalidCastException here, and nothing in this method catches it.
            strKey = DataRows(i).Cells("employee_id").Value
            u.Add(strKey)
        Next

        Return u

    End Function
    ''' <summary>
    ''' Fetches rows for each id into one local table, then maps every row onto a clsMstEmployee; on
    ''' any exception it shows the message and returns an empty list, so the report gets no rows
    ''' rather than a partial set.
    ''' </summary>
    Public Function ProcessFromQuery(ByVal ids As Collection) As ArrayList
        Dim lstTobeReturn As New ArrayList
        Dim employee As String
        Dim dtFrom, dtTo As Date
        Dim i, counter As Integer
        Dim strcriteria As String
        Dim clsMstEmployee As clsMstEmployee

        Dim tbl_MstEmployee As New DataTable
        strcriteria = ""
        Dim isok As Integer
        Try


            ' A VB Collection indexes from 1, so the loop runs 1 To Count; with ids A and B,
            ' DataFill is called twice on the same table.
            For i = 1 To ids.Count
                DataFill(tbl_MstEmployee, "rptMstEmployeemutasi_Select", ids(i), "")
            Next

            ' Mapping runs only after all fills, over whatever rows tbl_MstEmployee holds at that
            ' point; an empty selection gives an empty table and an empty list.
            For i = 0 To tbl_MstEmployee.Rows.Count - 1

                    clsMstEmployee = New clsMstEmployee

                    With clsMstEmployee
                        ' Each column passes through clsUtil.IsDbNull with "" as the fallback
                        ' argument; naming a column the filled table lacks throws
                        ' ArgumentException, which the Catch turns into an empty result.
                        .employee_personalid = clsUtil.IsDbNull(tbl_MstEmployee.Rows(i)("employee_personalid"), "")
                        .employee_name = clsUtil.IsDbNull(tbl_MstEmployee.Rows(i)("employee_name"), "")
                    .employee_mutationdate = clsUtil.IsDbNull(tbl_MstEmployee.Rows(i)("employee_mutationdate"), "")

                    .employee_skno = clsUtil.IsDbNull(tbl_MstEmployee.Rows(i)("employee_skno"), "")
                    .employeemutation_type = clsUtil.IsDbNull(tbl_MstEmployee.Rows(i)("employeemutation_type"), "")
                    .Unit_Name = clsUtil.IsDbNull(tbl_MstEmployee.Rows(i)("Unit_Name"), "")
                    .Grade_Name = clsUtil.IsDbNull(tbl_MstEmployee.Rows(i)("Grade_Name"), "")
                        ' DataTable column lookups ignore case when no exact match exists and the
                        ' name is unambiguous, so position_name finds a Position_Name column.
                        .Position_Name = clsUtil.IsDbNull(tbl_MstEmployee.Rows(i)("position_name"), "")
                    .Unit_Namemutasi = clsUtil.IsDbNull(tbl_MstEmployee.Rows(i)("Unit_Namemutasi"), "")
                    .Grade_Namemutasi = clsUtil.IsDbNull(tbl_MstEmployee.Rows(i)("Grade_Namemutasi"), "")
                        .Position_Namemutasi = clsUtil.IsDbNull(tbl_MstEmployee.Rows(i)("position_namemutasi"), "")
                      .employee_id = clsUtil.IsDbNull(tbl_MstEmployee.Rows(i)("employee_id"), "")
                      counter = 2
                    End With

                    lstTobeReturn.Add(clsMstEmployee)

            Next


            isok = 1
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Print Employee Detail ", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            lstTobeReturn.Clear()
        End Try

        Return lstTobeReturn

    End Function
End Class
''' <summary>
''' Exit report: the selected employees' exit records with their asset detail rows, bound as
''' clsMstEmployeeExit objects to rptEmployeeExit.rdlc; the instance table tbl_MstEmployeeexit holds
''' all fetched rows between the fill and mapping steps.
''' </summary>
Public Class PrnMain_ExitList
    Inherits clsPrintForm
    ''' <summary>
    ''' Friend, so other code in the assembly can read the rows left from the last Print or Preview,
    ''' since they are cleared only when the next one starts.
    ''' </summary>
    Friend tbl_MstEmployeeexit As DataTable


    Public Sub New()
        MyBase.New()
        ' This table lives as long as the instance; ProcessFromQuery_Master clears it and then
        ' merges into it on each Print or Preview.
        tbl_MstEmployeeexit = CreateTblMstEmployeeexit()
    End Sub

    ''' <summary>
    ''' Returns a fresh empty exit table; the constructor uses it for the instance field, and
    ''' ProcessFromQuery_Master uses it for its per-id scratch table, so both start with the same
    ''' columns.
    ''' </summary>
    Public Shared Function CreateTblMstEmployeeexit() As DataTable
        Dim tbl As DataTable
        tbl = New DataTable()
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("employeeexit_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("employee_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("employee_name", GetType(String)))
        tbl.Columns.Add(New DataColumn("employeeexit_status", GetType(String)))
        tbl.Columns.Add(New DataColumn("employeeexit_onleaveleft", GetType(Long)))
        tbl.Columns.Add(New DataColumn("employeeexit_outdate", GetType(DateTime)))
        tbl.Columns.Add(New DataColumn("employeeexit_description", GetType(String)))
        tbl.Columns.Add(New DataColumn("employeeexit_reason", GetType(String)))
        tbl.Columns.Add(New DataColumn("employeeexit_createdate", GetType(DateTime)))
        tbl.Columns.Add(New DataColumn("employeeexit_modifyby", GetType(String)))
        tbl.Columns.Add(New DataColumn("employeeexit_modifydate", GetType(DateTime)))
        tbl.Columns.Add(New DataColumn("employeeexit_createby", GetType(String)))
        tbl.Columns.Add(New DataColumn("assetdetail_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("asset_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("asset_name", GetType(String)))
        tbl.Columns.Add(New DataColumn("assetdetail_isback", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("assetdetail_date", GetType(DateTime)))
        tbl.Columns.Add(New DataColumn("assetdetail_description", GetType(String)))

        tbl.Columns("employeeexit_id").DefaultValue = ""
        tbl.Columns("employee_id").DefaultValue = ""
        tbl.Columns("employee_name").DefaultValue = ""
        tbl.Columns("employeeexit_status").DefaultValue = ""
        tbl.Columns("employeeexit_onleaveleft").DefaultValue = 0
        tbl.Columns("employeeexit_outdate").DefaultValue = Date.Today
        tbl.Columns("employeeexit_description").DefaultValue = ""
        tbl.Columns("employeeexit_reason").DefaultValue = ""
        tbl.Columns("employeeexit_createdate").DefaultValue = Date.Today
        tbl.Columns("employeeexit_modifyby").DefaultValue = ""
        tbl.Columns("employeeexit_modifydate").DefaultValue = Date.Today
        tbl.Columns("employeeexit_createby").DefaultValue = ""
        tbl.Columns("assetdetail_id").DefaultValue = ""
        tbl.Columns("asset_id").DefaultValue = ""
        tbl.Columns("asset_name").DefaultValue = ""
        ' The 0 default is converted to the Boolean column type, so a row with no
        ' assetdetail_isback value holds False.
        tbl.Columns("assetdetail_isback").DefaultValue = 0
        tbl.Columns("assetdetail_date").DefaultValue = Date.Today
        tbl.Columns("assetdetail_description").DefaultValue = ""

        Return tbl
    End Function

    ''' <summary>
    ''' Prints the exit report directly; SetParameters gets an empty array, so no parameter values
    ''' are passed and the report relies on its own defaults.
    ''' </summary>
    Public Sub uiMstEmployeeExit_Print(ByVal sender As Object) Handles MyBase.Print
        Dim printingClass As New clsDirectPrinting
        Dim lclMstEmployeeExit As New LocalReport
        Dim dsclsMstEmployeeExit As ReportDataSource
        Dim thisAssembly As Assembly = Me.GetType.Assembly
        Dim listQuery_Master As New ArrayList
        Dim listSelectedData As New Collection

        Dim strMstEmployeeExit As String = ""

        listSelectedData = ProcessSelectedData(DataRows)
        listQuery_Master = ProcessFromQuery_Master(listSelectedData)

        ' The string must match the embedded resource name in this assembly exactly, prefix
        ' included, or loading the definition fails.
        strMstEmployeeExit = "EMP01HR.rptEmployeeExit.rdlc"

        dsclsMstEmployeeExit = New ReportDataSource()
        ' Must match the dataset name declared in rptEmployeeExit.rdlc.
        dsclsMstEmployeeExit.Name = "EMP01HR_Datasource_clsMstEmployeeExit"
        dsclsMstEmployeeExit.Value = listQuery_Master
        lclMstEmployeeExit.LoadReportDefinition(thisAssembly.GetManifestResourceStream(strMstEmployeeExit))
        lclMstEmployeeExit.EnableExternalImages = True
        lclMstEmployeeExit.EnableHyperlinks = True
        lclMstEmployeeExit.SetParameters(New ReportParameter() {})
        lclMstEmployeeExit.DataSources.Clear()
        lclMstEmployeeExit.DataSources.Add(dsclsMstEmployeeExit)

        printingClass.GenerateReport(lclMstEmployeeExit)
    End Sub

    ''' <summary>
    ''' Builds the exit report in a ReportViewer and shows it modally in an 800x600 form, following
    ''' the same steps as the transfer preview.
    ''' </summary>
    Public Sub uiMstEmployeeExit_Preview(ByVal sender As Object) Handles MyBase.PrintPreview
        Dim lclForm As New Form()
        Dim lclMstEmployeeExit As New ReportViewer()
        Dim dsclsMstEmployeeExit As ReportDataSource
        Dim thisAssembly As Assembly = Me.GetType.Assembly
        Dim listQuery_Master As New ArrayList
        Dim listSelectedData As New Collection
        Dim strMstEmployeeExit As String = ""

        listSelectedData = ProcessSelectedData(DataRows)
        listQuery_Master = ProcessFromQuery_Master(listSelectedData)

        strMstEmployeeExit = "EMP01HR.rptEmployeeExit.rdlc"

        dsclsMstEmployeeExit = New ReportDataSource()
        dsclsMstEmployeeExit.Name = "EMP01HR_Datasource_clsMstEmployeeExit"
        dsclsMstEmployeeExit.Value = listQuery_Master
        lclMstEmployeeExit.LocalReport.LoadReportDefinition(thisAssembly.GetManifestResourceStream(strMstEmployeeExit))
        lclMstEmployeeExit.LocalReport.EnableExternalImages = True
        lclMstEmployeeExit.LocalReport.EnableHyperlinks = True
        lclMstEmployeeExit.LocalReport.DataSources.Clear()
        lclMstEmployeeExit.LocalReport.DataSources.Add(dsclsMstEmployeeExit)
        lclMstEmployeeExit.RefreshReport()

        lclForm.SuspendLayout()
        lclForm.Controls.Remove(lclMstEmployeeExit)
        lclForm.ResumeLayout()

        lclForm.Controls.Add(lclMstEmployeeExit)
        lclMstEmployeeExit.Dock = DockStyle.Fill
        lclForm.Width = 800
        lclForm.Height = 600
        lclForm.StartPosition = FormStartPosition.CenterScreen
        lclForm.ShowInTaskbar = False
        ' Blocks until the preview is closed; the form is then disposed along with its viewer.
        lclForm.ShowDialog(FRMui)
        lclForm.Dispose()
    End Sub

    ''' <summary>
    ''' Same selection logic as the transfer class: one employee_id per row of DataRows, stored
    ''' 1-based in the returned Collection.
    ''' </summary>
    Public Function ProcessSelectedData(ByVal rows As DataGridViewSelectedRowCollection) As Collection
        Dim strKey As String
        Dim intKey As Integer
        Dim u As New Collection

        For intKey = 0 To DataRows.Count - 1
            strKey = DataRows(intKey).Cells("employee_id").Value
            u.Add(strKey)
        Next

        Return u
    End Function
    ''' <summary>
    ''' Gathers exit rows for every id into tbl_MstEmployeeexit and maps each row onto a
    ''' clsMstEmployeeExit; because the field is cleared first, rows from an earlier Print or
    ''' Preview never reach this report.
    ''' </summary>
    Public Function ProcessFromQuery_Master(ByVal ids As Collection) As ArrayList
        Dim arlData As New ArrayList
        Dim i, j As Integer
        Dim strCriteria As String
        Dim mstEmployeeExit As clsMstEmployeeExit
        Dim tblMstEmployeeExit As DataTable = CreateTblMstEmployeeexit
        strCriteria = ""
        Dim isok As Integer

        Try
            ''Master data
            tbl_MstEmployeeexit.Clear()
            ' Per id, the scratch table is filled, merged into the field and cleared, so each
            ' DataFill call starts empty. Neither table has a primary key, so Merge appends rows
            ' instead of matching them: ids with 3 and 2 rows give 5. Merge also adds columns the
            ' fill brought that the field lacks.
            For i = 1 To ids.Count
                DataFill(tblMstEmployeeExit, "MstEmployeeexit_Select_Form", ids(i), "")
                tbl_MstEmployeeexit.Merge(tblMstEmployeeExit)
                tblMstEmployeeExit.Clear()
            Next

            ' j is 1 when this row's employeeexit_id differs from strCriteria and one more than
            ' before when they are equal; strCriteria is refreshed from the row's employee_id
            ' after each mapping.
            For i = 0 To tbl_MstEmployeeexit.Rows.Count - 1
                mstEmployeeExit = New clsMstEmployeeExit
                If strCriteria = clsUtil.IsDbNull(tbl_MstEmployeeexit.Rows(i)("employeeexit_id"), "") Then
                    j = j + 1
                Else
                    j = 1
                End If
                With mstEmployeeExit
                    ' employee_id is copied without the IsDbNull fallback, so a DBNull value goes
                    ' straight to the property.
                    .employee_id = tbl_MstEmployeeexit.Rows(i)("employee_id")
                    .employeeexit_id = clsUtil.IsDbNull(tbl_MstEmployeeexit.Rows(i)("employeeexit_id"), "")
                    .employeeexit_reason = clsUtil.IsDbNull(tbl_MstEmployeeexit.Rows(i)("employeeexit_reason"), "")
                    .employeeexit_description = clsUtil.IsDbNull(tbl_MstEmployeeexit.Rows(i)("employeeexit_description"), "")
                    .employeeexit_status = clsUtil.IsDbNull(tbl_MstEmployeeexit.Rows(i)("employeeexit_status"), "")
                    .employeeexit_outdate = clsUtil.IsDbNull(tbl_MstEmployeeexit.Rows(i)("employeeexit_outdate"), "")
                    .employeeexit_onleaveleft = clsUtil.IsDbNull(tbl_MstEmployeeexit.Rows(i)("employeeexit_onleaveleft"), "")
                    .employee_name = clsUtil.IsDbNull(tbl_MstEmployeeexit.Rows(i)("employee_name"), "")
                    ' employee_outdate and the office, division, department and unit name columns
                    ' are not in CreateTblMstEmployeeexit's schema; they are readable only if the
                    ' fill added them and Merge carried them over, otherwise the lookup throws.
                    .employee_outdate = clsUtil.IsDbNull(tbl_MstEmployeeexit.Rows(i)("employee_outdate"), "")
                    ' The _id properties here receive the name columns, so the objects carry names
                    ' in these fields.
                    .office_id = clsUtil.IsDbNull(tbl_MstEmployeeexit.Rows(i)("office_name"), "")
                    .division_id = clsUtil.IsDbNull(tbl_MstEmployeeexit.Rows(i)("division_name"), "")
                    .department_id = clsUtil.IsDbNull(tbl_MstEmployeeexit.Rows(i)("department_name"), "")
                    .unit_id = clsUtil.IsDbNull(tbl_MstEmployeeexit.Rows(i)("unit_name"), "")
                    .asset_id = clsUtil.IsDbNull(tbl_MstEmployeeexit.Rows(i)("asset_id"), "")
                    .asset_name = clsUtil.IsDbNull(tbl_MstEmployeeexit.Rows(i)("asset_name"), "")
                    .assetdetail_date = clsUtil.IsDbNull(tbl_MstEmployeeexit.Rows(i)("assetdetail_date"), "")
                    .assetdetail_description = clsUtil.IsDbNull(tbl_MstEmployeeexit.Rows(i)("assetdetail_description"), "")
                    .assetdetail_isback = clsUtil.IsDbNull(tbl_MstEmployeeexit.Rows(i)("assetdetail_isback"), "")
                End With
                strCriteria = clsUtil.IsDbNull(tbl_MstEmployeeexit.Rows(i)("employee_id"), "")
                arlData.Add(mstEmployeeExit)
            Next

            isok = 1

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Print Employee Exit Masterrrrr", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            ' Clearing discards objects built before the failure, so the caller binds an empty
            ' source after the message is shown.
            arlData.Clear()
        End Try

        Return arlData
    End Function
End Class
