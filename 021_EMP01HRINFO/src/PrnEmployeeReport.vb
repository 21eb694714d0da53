' Builds the employee detail report for the employees selected in the inherited grid rows, then
' either sends it to the direct printer or shows it in a modal preview window. Both event handlers
' follow the same path: ProcessSelectedData turns the selected rows into a 1-based Collection of
' employee ids, and eight ProcessFromQuery functions each call one stored procedure per id and map
' the result rows into typed objects held in an ArrayList. Those lists become eight named
' ReportDataSource objects for one embedded RDLC definition. ProcessFromQuery must run before the
' imageURL parameter is built, because it is the only code that sets the pturl field that
' parameter reads. Two shared helpers build empty DataTable schemas with preset column defaults.
Imports System.Windows.Forms

''' <summary>
''' Hooks the Print and PrintPreview events raised by clsPrintForm and reads that base class's
''' DataRows, SptServer, FRMui, DataFill and IsDbNull members; the two handlers duplicate the data
''' building, so a change to a procedure, data source name or report key must be made in both.
''' </summary>
Public Class PrnEmployeeReport
    Inherits clsPrintForm
    ''' <summary>
    ''' Returns a new, row-less table with four data columns and four audit columns. Callers add
    ''' rows with NewRow, which fills each column from the DefaultValue set below.
    ''' </summary>
    Public Shared Function CreateTblPkwt() As DataTable
        Dim myTable As DataTable = New DataTable()

        myTable.Columns.Clear()

        myTable.Columns.Add(New DataColumn("pkwt_id", GetType(String)))
        myTable.Columns.Add(New DataColumn("pkwt_date", GetType(DateTime)))
        myTable.Columns.Add(New DataColumn("pkwt_desc", GetType(String)))
        myTable.Columns.Add(New DataColumn("department_id", GetType(String)))

        myTable.Columns.Add(New DataColumn("pkwt_createdate", GetType(DateTime)))
        myTable.Columns.Add(New DataColumn("pkwt_createby", GetType(String)))
        myTable.Columns.Add(New DataColumn("pkwt_modifydate", GetType(DateTime)))
        myTable.Columns.Add(New DataColumn("pkwt_modifyby", GetType(String)))

        myTable.Columns("pkwt_id").DefaultValue = ""
        ' Now() is evaluated once, while the table is built, so every row added later gets that
        ' same timestamp, not the time the row was created; a table built at 09:00 and filled at
        ' 09:30 stamps 09:00 on each row.
        myTable.Columns("pkwt_date").DefaultValue = Now()
        myTable.Columns("pkwt_desc").DefaultValue = ""
        myTable.Columns("department_id").DefaultValue = ""

        myTable.Columns("pkwt_createdate").DefaultValue = Now()
        myTable.Columns("pkwt_createby").DefaultValue = ""
        myTable.Columns("pkwt_modifydate").DefaultValue = Now()
        myTable.Columns("pkwt_modifyby").DefaultValue = ""

        Return myTable
    End Function
    ''' <summary>
    ''' Returns a new, row-less schema of employee, period and allowance columns. Numeric columns
    ''' are Decimal and default to zero, and text columns default to an empty string, so a row
    ''' created with NewRow holds no DBNull in any column.
    ''' </summary>
    Public Shared Function CreateEmployeesalary() As DataTable
        Dim myTable As DataTable = New DataTable()

        myTable.Columns.Clear()

        myTable.Columns.Add(New DataColumn("pkwt_id", GetType(String)))
        myTable.Columns.Add(New DataColumn("tahun", GetType(String)))
        myTable.Columns.Add(New DataColumn("bulan", GetType(String)))
        myTable.Columns.Add(New DataColumn("no", GetType(String)))
        myTable.Columns.Add(New DataColumn("pkwt_date", GetType(DateTime)))
        myTable.Columns.Add(New DataColumn("employee_id", GetType(String)))
        myTable.Columns.Add(New DataColumn("pkwtdetail_Name", GetType(String)))
        myTable.Columns.Add(New DataColumn("employee_dateofbirth", GetType(DateTime)))
        myTable.Columns.Add(New DataColumn("employee_gender", GetType(String)))
        myTable.Columns.Add(New DataColumn("pkwtdetail_in", GetType(DateTime)))
        myTable.Columns.Add(New DataColumn("pkwtdetail_out", GetType(DateTime)))
        myTable.Columns.Add(New DataColumn("gaji_pokok", GetType(Decimal)))
        myTable.Columns.Add(New DataColumn("transport", GetType(Decimal)))
        myTable.Columns.Add(New DataColumn("uang_makan", GetType(Decimal)))
        myTable.Columns.Add(New DataColumn("tunj_rj", GetType(Decimal)))
        myTable.Columns.Add(New DataColumn("tunj_ri", GetType(Decimal)))
        myTable.Columns.Add(New DataColumn("tunj_lahir", GetType(Decimal)))
        myTable.Columns.Add(New DataColumn("tunj_km", GetType(Decimal)))
        myTable.Columns.Add(New DataColumn("employee_notelp1", GetType(String)))
        myTable.Columns.Add(New DataColumn("employee_idno", GetType(String)))
        myTable.Columns.Add(New DataColumn("employee_religion", GetType(String)))
        myTable.Columns.Add(New DataColumn("race_name", GetType(String)))

        ' DataColumn converts each DefaultValue to the column's DataType, so the integer 0 given
        ' to the Decimal columns below is stored as 0D.
        myTable.Columns("pkwt_id").DefaultValue = ""
        myTable.Columns("tahun").DefaultValue = ""
        myTable.Columns("bulan").DefaultValue = ""
        myTable.Columns("no").DefaultValue = ""
        myTable.Columns("pkwt_date").DefaultValue = Now()
        myTable.Columns("employee_id").DefaultValue = ""
        myTable.Columns("pkwtdetail_Name").DefaultValue = ""
        myTable.Columns("employee_gender").DefaultValue = ""
        ' Date of birth defaults to the current date and time, while the in and out columns below
        ' use Date.Today, which is midnight of the same day with no time part.
        myTable.Columns("employee_dateofbirth").DefaultValue = Now()
        myTable.Columns("pkwtdetail_in").DefaultValue = Date.Today
        myTable.Columns("pkwtdetail_out").DefaultValue = Date.Today
        myTable.Columns("gaji_pokok").DefaultValue = 0
        myTable.Columns("transport").DefaultValue = 0
        myTable.Columns("uang_makan").DefaultValue = 0
        myTable.Columns("tunj_rj").DefaultValue = 0
        myTable.Columns("tunj_ri").DefaultValue = 0
        myTable.Columns("tunj_lahir").DefaultValue = 0
        myTable.Columns("tunj_km").DefaultValue = 0
        myTable.Columns("employee_notelp1").DefaultValue = ""
        myTable.Columns("employee_idno").DefaultValue = ""
        myTable.Columns("employee_religion").DefaultValue = ""
        myTable.Columns("race_name").DefaultValue = ""

        Return myTable
    End Function
    ''' <summary>
    ''' Image path handed to the report as the imageURL parameter. Only ProcessFromQuery writes it,
    ''' once per mapped row, so with several employees selected it holds the photo of the last row
    ''' mapped. When that function maps no rows, the field keeps whatever value it last held.
    ''' </summary>
    Dim pturl As String
    ''' <summary>
    ''' Print handler: builds the same eight data sources as the preview and hands the finished
    ''' LocalReport to clsDirectPrinting instead of showing it on screen.
    ''' </summary>
    Public Sub uiTrnpkwtdetail_Print(ByVal sender As Object) Handles Me.Print
        Dim printer As New clsDirectPrinting
        Dim mylocalreport As New Microsoft.Reporting.WinForms.LocalReport
        ' Create the dataset & bind the dataset
        Dim mydtempInfo As New ArrayList
        Dim mydtempEducation As New ArrayList
        Dim mydtempFamily As New ArrayList
        Dim mydtempRelation As New ArrayList
        Dim mydtempWorkExp As New ArrayList
        Dim mydtempTrainingExp As New ArrayList
        Dim mydtempKontrak As New ArrayList
        Dim mydtempMutation As New ArrayList
        Dim selectedData As New Collection

        ' The RDLC file is compiled into this assembly as an embedded resource, so the definition
        ' is read from the assembly that defines this class.
        Dim myreportassembly As System.Reflection.Assembly = Me.GetType().Assembly

        ' Each entry is the employee_id cell of one selected grid row; every query below runs once
        ' per entry.
        selectedData = ProcessSelectedData(DataRows) ' Output as string


        mydtempInfo = ProcessFromQuery(selectedData)
        ' ReportParameter copies pturl when it is constructed, so this line must stay after
        ' ProcessFromQuery has set the field; moved above that call, it would carry the previous
        ' print's photo or Nothing.
        Dim prmParent As New Microsoft.Reporting.WinForms.ReportParameter("imageURL", pturl)
        mydtempEducation = ProcessFromQueryEducation(selectedData)
        mydtempFamily = ProcessFromQueryFamily(selectedData)
        mydtempRelation = ProcessFromQueryRelation(selectedData)
        mydtempWorkExp = ProcessFromQueryWorkExp(selectedData)
        mydtempTrainingExp = ProcessFromQueryTrainingExp(selectedData)
        mydtempKontrak = ProcessFromQueryContract(selectedData)
        mydtempMutation = ProcessFromQueryMutation(selectedData)

        Dim myreportkey As String = ""
        ' Manifest resource name: the root namespace, then the file name. If it does not match the
        ' embedded file, GetManifestResourceStream returns Nothing and LoadReportDefinition fails.
        myreportkey = "EMP01HRINFO.rptEmployeeDetail.rdlc"


        Dim myDatasource1 As Microsoft.Reporting.WinForms.ReportDataSource = _
            New Microsoft.Reporting.WinForms.ReportDataSource()
        ' Each Name must equal a dataset name inside the RDLC; the report binds its tables by
        ' these names, so a renamed dataset in the definition needs the same change here and in
        ' the preview handler.
        myDatasource1.Name = "EMP01HRINFO_Datasource_clsMstEmployee"
        myDatasource1.Value = mydtempInfo

        Dim myDatasource2 As Microsoft.Reporting.WinForms.ReportDataSource = _
            New Microsoft.Reporting.WinForms.ReportDataSource()
        myDatasource2.Name = "EMP01HRINFO_Datasource_clsMstEmployeeeducation"
        myDatasource2.Value = mydtempEducation

        Dim myDatasource3 As Microsoft.Reporting.WinForms.ReportDataSource = _
           New Microsoft.Reporting.WinForms.ReportDataSource()
        myDatasource3.Name = "EMP01HRINFO_Datasource_clsMstEmployeeFamily"
        myDatasource3.Value = mydtempFamily

        Dim myDatasource4 As Microsoft.Reporting.WinForms.ReportDataSource = _
          New Microsoft.Reporting.WinForms.ReportDataSource()
        myDatasource4.Name = "EMP01HRINFO_Datasource_clsMstEmployeeRelation"
        myDatasource4.Value = mydtempRelation

        Dim myDatasource5 As Microsoft.Reporting.WinForms.ReportDataSource = _
         New Microsoft.Reporting.WinForms.ReportDataSource()
        myDatasource5.Name = "EMP01HRINFO_Datasource_clsMstEmployeeWorkExp"
        myDatasource5.Value = mydtempWorkExp

        Dim myDatasource6 As Microsoft.Reporting.WinForms.ReportDataSource = _
          New Microsoft.Reporting.WinForms.ReportDataSource()
        myDatasource6.Name = "EMP01HRINFO_Datasource_clsMstEmployeeTrainingExp"
        myDatasource6.Value = mydtempTrainingExp

        Dim myDatasource7 As Microsoft.Reporting.WinForms.ReportDataSource = _
       New Microsoft.Reporting.WinForms.ReportDataSource()
        myDatasource7.Name = "EMP01HRINFO_Datasource_clsMstEmployeeContract"
        myDatasource7.Value = mydtempKontrak

        Dim myDatasource8 As Microsoft.Reporting.WinForms.ReportDataSource = _
               New Microsoft.Reporting.WinForms.ReportDataSource()
        myDatasource8.Name = "EMP01HRINFO_Datasource_clsMstEmployeeMutation"
        myDatasource8.Value = mydtempMutation

        ' The definition is loaded before SetParameters, because parameters can only be set once
        ' the report knows which parameters it declares.
        mylocalreport.LoadReportDefinition(myreportassembly.GetManifestResourceStream(myreportkey))
        ' imageURL names an image outside the report, which LocalReport renders only when external
        ' images are enabled.
        mylocalreport.EnableExternalImages = True
        mylocalreport.EnableHyperlinks = True
        mylocalreport.SetParameters(prmParent)

        ' Sources are cleared and then added, so the report holds exactly these eight, with one
        ' ArrayList of mapped objects for each dataset.
        mylocalreport.DataSources.Clear()
        mylocalreport.DataSources.Add(myDatasource1)
        mylocalreport.DataSources.Add(myDatasource2)
        mylocalreport.DataSources.Add(myDatasource3)
        mylocalreport.DataSources.Add(myDatasource4)
        mylocalreport.DataSources.Add(myDatasource5)
        mylocalreport.DataSources.Add(myDatasource6)
        mylocalreport.DataSources.Add(myDatasource7)
        mylocalreport.DataSources.Add(myDatasource8)

        printer.GenerateReport(mylocalreport)
    End Sub
    ''' <summary>
    ''' Preview handler: renders the report in a ReportViewer on a form built at run time, shows
    ''' that form modally over the owning UI form, and disposes it after the user closes it.
    ''' </summary>
    Public Sub uiTrnpkwtdetail_Preview(ByVal sender As Object) Handles Me.PrintPreview

        ' Create the dataset & bind the report 1
        Dim mydtempInfo As New ArrayList
        Dim mydtempEducation As New ArrayList
        Dim mydtempFamily As New ArrayList
        Dim mydtempRelation As New ArrayList
        Dim mydtempWorkExp As New ArrayList
        Dim mydtempTrainingExp As New ArrayList
        Dim mydtempKontrak As New ArrayList
        Dim mydtempMutation As New ArrayList
        Dim selectedData As New Collection

        Dim myreportassembly As System.Reflection.Assembly = Me.GetType().Assembly

        ' Form and viewer are created per preview, so every preview starts from a fresh report
        ' with no state left from an earlier one.
        Dim myForms As New System.Windows.Forms.Form
        Dim myreportviewer As New Microsoft.Reporting.WinForms.ReportViewer
        Dim myreportkey As String = ""
        selectedData = ProcessSelectedData(DataRows) ' Output as string


        mydtempInfo = ProcessFromQuery(selectedData)
        Dim prmParent As New Microsoft.Reporting.WinForms.ReportParameter("imageURL", pturl)
        mydtempEducation = ProcessFromQueryEducation(selectedData)
        mydtempFamily = ProcessFromQueryFamily(selectedData)
        mydtempRelation = ProcessFromQueryRelation(selectedData)
        mydtempWorkExp = ProcessFromQueryWorkExp(selectedData)
        mydtempTrainingExp = ProcessFromQueryTrainingExp(selectedData)
        mydtempKontrak = ProcessFromQueryContract(selectedData)
        mydtempMutation = ProcessFromQueryMutation(selectedData)

        myreportkey = "EMP01HRINFO.rptEmployeeDetail.rdlc"

        Dim myDatasource1 As Microsoft.Reporting.WinForms.ReportDataSource = _
    New Microsoft.Reporting.WinForms.ReportDataSource()
        myDatasource1.Name = "EMP01HRINFO_Datasource_clsMstEmployee"
        myDatasource1.Value = mydtempInfo

        Dim myDatasource2 As Microsoft.Reporting.WinForms.ReportDataSource = _
            New Microsoft.Reporting.WinForms.ReportDataSource()
        myDatasource2.Name = "EMP01HRINFO_Datasource_clsMstEmployeeeducation"
        myDatasource2.Value = mydtempEducation

        Dim myDatasource3 As Microsoft.Reporting.WinForms.ReportDataSource = _
          New Microsoft.Reporting.WinForms.ReportDataSource()
        myDatasource3.Name = "EMP01HRINFO_Datasource_clsMstEmployeeFamily"
        myDatasource3.Value = mydtempFamily

        Dim myDatasource4 As Microsoft.Reporting.WinForms.ReportDataSource = _
   New Microsoft.Reporting.WinForms.ReportDataSource()
        myDatasource4.Name = "EMP01HRINFO_Datasource_clsMstEmployeeRelation"
        myDatasource4.Value = mydtempRelation

        Dim myDatasource5 As Microsoft.Reporting.WinForms.ReportDataSource = _
             New Microsoft.Reporting.WinForms.ReportDataSource()
        myDatasource5.Name = "EMP01HRINFO_Datasource_clsMstEmployeeWorkExp"
        myDatasource5.Value = mydtempWorkExp

        Dim myDatasource6 As Microsoft.Reporting.WinForms.ReportDataSource = _
              New Microsoft.Reporting.WinForms.ReportDataSource()
        myDatasource6.Name = "EMP01HRINFO_Datasource_clsMstEmployeeTrainingExp"
        myDatasource6.Value = mydtempTrainingExp

        Dim myDatasource7 As Microsoft.Reporting.WinForms.ReportDataSource = _
       New Microsoft.Reporting.WinForms.ReportDataSource()
        myDatasource7.Name = "EMP01HRINFO_Datasource_clsMstEmployeeContract"
        myDatasource7.Value = mydtempKontrak

        Dim myDatasource8 As Microsoft.Reporting.WinForms.ReportDataSource = _
            New Microsoft.Reporting.WinForms.ReportDataSource()
        myDatasource8.Name = "EMP01HRINFO_Datasource_clsMstEmployeeMutation"
        myDatasource8.Value = mydtempMutation

        ' The same order holds as in the print handler: load the definition, enable external
        ' images and hyperlinks, set imageURL, then replace the data sources.
        myreportviewer.LocalReport.LoadReportDefinition(myreportassembly.GetManifestResourceStream(myreportkey))
        myreportviewer.LocalReport.EnableExternalImages = True
        myreportviewer.LocalReport.EnableHyperlinks = True
        myreportviewer.LocalReport.SetParameters(prmParent)
        myreportviewer.LocalReport.DataSources.Clear()
        myreportviewer.LocalReport.DataSources.Add(myDatasource1)
        myreportviewer.LocalReport.DataSources.Add(myDatasource2)
        myreportviewer.LocalReport.DataSources.Add(myDatasource3)
        myreportviewer.LocalReport.DataSources.Add(myDatasource4)
        myreportviewer.LocalReport.DataSources.Add(myDatasource5)
        myreportviewer.LocalReport.DataSources.Add(myDatasource6)
        myreportviewer.LocalReport.DataSources.Add(myDatasource7)
        myreportviewer.LocalReport.DataSources.Add(myDatasource8)

        ' RefreshReport starts rendering with the sources bound above; the form is shown only
        ' after this point.
        myreportviewer.RefreshReport()

        ' Add the report viewer to the form
        myForms.SuspendLayout()
        myForms.Controls.Remove(myreportviewer)
        myForms.ResumeLayout()
        ' Docking to Fill makes the viewer follow the 800 by 600 form set below and any resize the
        ' user makes.
        myForms.Controls.Add(myreportviewer)
        myreportviewer.Dock = DockStyle.Fill
        myForms.Width = 800
        myForms.Height = 600
        myForms.StartPosition = FormStartPosition.CenterScreen
        myForms.ShowInTaskbar = False
        ' ShowDialog blocks this handler until the preview closes, and passing FRMui keeps the
        ' window owned by and on top of that form.
        myForms.ShowDialog(Me.FRMui)
        ' Disposing after the modal dialog returns releases the form and the viewer it contains,
        ' because a form shown with ShowDialog is not disposed when it closes.
        myForms.Dispose()
    End Sub

    ''' <summary>
    ''' Reads the inherited DataRows collection, not the rows argument, and returns one employee id
    ''' string per selected row in grid selection order. With no rows selected it returns an empty
    ''' Collection, and every query function then returns an empty list.
    ''' </summary>
    Public Function ProcessSelectedData(ByVal rows As DataGridViewSelectedRowCollection) As Collection
        Dim selectedData As New Collection
        Dim data As String
        For counter As Integer = 0 To DataRows.Count - 1
            ' The column is read by name, so the grid must contain an employee_id column; CStr
            ' turns a DBNull cell into an error, and a Nothing value becomes Nothing.
            data = CStr(DataRows(counter).Cells("employee_id").Value)
            selectedData.Add(data)
        Next
        Return selectedData
    End Function
    ''' <summary>
    ''' Maps the rows of rptMstEmployee_Select into clsMstEmployee objects for the report's main
    ''' dataset and, as it goes, sets pturl from each row's photo name. Every text field is read
    ''' through IsDbNull with an empty-string fallback, and numeric fields with 0.
    ''' </summary>
    Public Function ProcessFromQuery(ByVal ids As Collection) As ArrayList
        Dim mya As New ArrayList
        Dim mysql As String
        Dim myDataTable As New DataTable
        Dim i As Integer
        Dim datDataTable As Datasource.clsMstEmployee, strSQL As String
        strSQL = ""
        Dim flgStatus1 As Integer

        Try
            ' Collection indexes start at 1, so the loop runs from 1 to Count; with three selected
            ' ids the procedure is called three times, each time with one id and an empty second
            ' argument.
            For i = 1 To ids.Count
                ' Every call fills the same DataTable, so the mapping loop below sees whatever
                ' rows that table holds after the last id.
                DataFill(myDataTable, _
                "rptMstEmployee_Select", CStr(ids(i)), "")
            Next

            ' One report object is built per table row, so an employee with no row from the
            ' procedure gets no entry and the list can be shorter than the selection.
            For i = 0 To myDataTable.Rows.Count - 1
                datDataTable = New Datasource.clsMstEmployee
                With datDataTable
                    .Company_Name = IsDbNull(myDataTable.Rows(i)("company_name"), "")
                    .Department_Name = IsDbNull(myDataTable.Rows(i)("department_name"), "")
                    .Division_Name = IsDbNull(myDataTable.Rows(i)("division_name"), "")
                    .employee_address1 = IsDbNull(myDataTable.Rows(i)("employee_address1"), "")
                    .employee_id = IsDbNull(myDataTable.Rows(i)("employee_id"), "")
                    .employee_name = IsDbNull(myDataTable.Rows(i)("employee_name"), "")
                    .employee_address2 = IsDbNull(myDataTable.Rows(i)("employee_address2"), "")
                    .employee_bloodtype = IsDbNull(myDataTable.Rows(i)("employee_bloodtype"), "")
                    .employee_citizenship = IsDbNull(myDataTable.Rows(i)("employee_citizenship"), "")
                    .employee_deleted = IsDbNull(myDataTable.Rows(i)("employee_deleted"), 0)
                    .Position_Name = IsDbNull(myDataTable.Rows(i)("position_name"), "")
                    ' Dates fall back to an empty string here; the assignment then depends on the
                    ' property's type in clsMstEmployee.
                    .employee_dateofbirth = IsDbNull(myDataTable.Rows(i)("employee_dateofbirth"), "")
                    .employee_entrydate = IsDbNull(myDataTable.Rows(i)("employee_entrydate"), "")
                    .employee_fingerid = IsDbNull(myDataTable.Rows(i)("employee_fingerid"), "")
                    .employee_gender = IsDbNull(myDataTable.Rows(i)("employee_gender"), "")
                    .employee_religion = IsDbNull(myDataTable.Rows(i)("employee_religion"), "")
                    ' Gender is turned into the label the report prints: only the exact text
                    ' "Male" gives "Lelaki". Any other value gives "Perempuan", and so does a null
                    ' gender, because it falls back to "".
                    If IsDbNull(myDataTable.Rows(i)("employee_gender"), "") = "Male" Then
                        .jnskel = "Lelaki"
                    Else
                        .jnskel = "Perempuan"

                    End If

                    .employee_height = IsDbNull(myDataTable.Rows(i)("employee_height"), 0)

                    .employee_idno = IsDbNull(myDataTable.Rows(i)("employee_idno"), "")
                    .employee_jamsostek = IsDbNull(myDataTable.Rows(i)("employee_jamsostek"), "")
                    .employee_jamsostekflag = IsDbNull(myDataTable.Rows(i)("employee_jamsostekflag"), 0)
                    .Race_Name = IsDbNull(myDataTable.Rows(i)("race_name"), "")
                    .employee_maritalstatus = IsDbNull(myDataTable.Rows(i)("employee_maritalstatus"), "")
                    .employee_notelp1 = IsDbNull(myDataTable.Rows(i)("employee_notelp1"), "")
                    .employee_notelp2 = IsDbNull(myDataTable.Rows(i)("employee_notelp2"), "")

                    .employee_npwp = IsDbNull(myDataTable.Rows(i)("employee_npwp"), "")
                    ' A null out-date falls back to the current moment, so an employee still in
                    ' service shows the time of mapping instead of a blank.
                    .employee_outdate = IsDbNull(myDataTable.Rows(i)("employee_outdate"), Now)
                    .employee_personalid = IsDbNull(myDataTable.Rows(i)("employee_personalid"), "")
                    .placeofbirth = IsDbNull(myDataTable.Rows(i)("placeofbirth_name"), "")
                    .employee_weight = IsDbNull(myDataTable.Rows(i)("employee_weight"), 0)
                    .EmployeeType_Name = IsDbNull(myDataTable.Rows(i)("EmployeeType_Name"), "")

                    .Grade_Name = IsDbNull(myDataTable.Rows(i)("Grade_Name"), "")
                    .Office_Name = IsDbNull(myDataTable.Rows(i)("Office_Name"), "")
                    .Ptkp_Name = IsDbNull(myDataTable.Rows(i)("Ptkp_Name"), "")
                    .Unit_Name = IsDbNull(myDataTable.Rows(i)("Unit_Name"), "")
                    ' Forms the photo address from the server root and the file name; for a null
                    ' photo it ends in "/TransientStorage/" with no file name. Each row overwrites
                    ' the field, so only the last mapped employee's photo reaches the report
                    ' parameter.
                    pturl = SptServer & "/TransientStorage/" & IsDbNull(myDataTable.Rows(i)("employee_photo"), "")
                End With

                mya.Add(datDataTable)
            Next
            flgStatus1 = 1 'Success

        Catch ex As Exception
            ' Errors do not propagate. The user sees the message, and the caller receives an empty
            ' list rather than the rows mapped before the failure. A column name missing from the
            ' procedure's result also lands here, because the row indexer throws on an unknown name.
            MessageBox.Show(ex.Message, "Print Employee Detail ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            mya.Clear()
        End Try

        ' Either every mapped row or, after any failure, an empty list; the print and preview
        ' handlers bind it as it is, so an empty list gives an empty section, not an error.
        Return mya
    End Function
    ''' <summary>
    ''' Same per-id fill and map as ProcessFromQuery, against rptEmployeeeducation_Select, producing
    ''' one clsMstEmployeeeducation per education row; an employee can contribute any number of
    ''' rows, including none.
    ''' </summary>
    Public Function ProcessFromQueryEducation(ByVal ids As Collection) As ArrayList
        Dim mya As New ArrayList
        Dim mysql As String
        Dim myDataTable As New DataTable
        Dim i As Integer
        Dim datDataTable As Datasource.clsMstEmployeeeducation, strSQL As String
        strSQL = ""
        Dim flgStatus1 As Integer

        Try
            For i = 1 To ids.Count
                DataFill(myDataTable, _
                "rptEmployeeeducation_Select", CStr(ids(i)), "")
            Next

            For i = 0 To myDataTable.Rows.Count - 1
                datDataTable = New Datasource.clsMstEmployeeeducation
                With datDataTable
                    .employee_id = IsDbNull(myDataTable.Rows(i)("employee_id"), "")
                    .employeeeducation_city = IsDbNull(myDataTable.Rows(i)("employeeeducation_city"), "")
                    ' Start and end years fall back to 0, not an empty string, so a missing year
                    ' appears as 0 in the report.
                    .employeeeducation_endyear = IsDbNull(myDataTable.Rows(i)("employeeeducation_endyear"), 0)
                    .employeeeducation_id = IsDbNull(myDataTable.Rows(i)("employeeeducation_id"), "")
                    .employeeeducation_level = IsDbNull(myDataTable.Rows(i)("employeeeducation_level"), "")
                    .employeeeducation_name = IsDbNull(myDataTable.Rows(i)("employeeeducation_name"), "")
                    .employeeeducation_startyear = IsDbNull(myDataTable.Rows(i)("employeeeducation_startyear"), 0)

                End With

                mya.Add(datDataTable)
            Next
            flgStatus1 = 1 'Success

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Print Employee Education ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            mya.Clear()
        End Try

        Return mya
    End Function
    ''' <summary>
    ''' Maps rptEmployeeFamily_Select rows into clsMstEmployeeFamily objects, one per family member
    ''' row, with every field falling back to an empty string.
    ''' </summary>
    Public Function ProcessFromQueryFamily(ByVal ids As Collection) As ArrayList
        Dim mya As New ArrayList
        Dim mysql As String
        Dim myDataTable As New DataTable
        Dim i As Integer
        Dim datDataTable As Datasource.clsMstEmployeeFamily, strSQL As String
        strSQL = ""
        Dim flgStatus1 As Integer

        Try
            For i = 1 To ids.Count
                DataFill(myDataTable, _
                "rptEmployeeFamily_Select", CStr(ids(i)), "")
            Next

            ' The employee_id field is copied into each object, and all rows of all selected
            ' employees go into one list.
            For i = 0 To myDataTable.Rows.Count - 1
                datDataTable = New Datasource.clsMstEmployeeFamily
                With datDataTable
                    .employee_id = IsDbNull(myDataTable.Rows(i)("employee_id"), "")
                    .employeefamily_gender = IsDbNull(myDataTable.Rows(i)("employeefamily_gender"), "")
                    .employeefamily_id = IsDbNull(myDataTable.Rows(i)("employeefamily_id"), "")
                    .employeefamily_job = IsDbNull(myDataTable.Rows(i)("employeefamily_job"), "")
                    .employeefamily_name = IsDbNull(myDataTable.Rows(i)("employeefamily_name"), "")
                    .employeefamily_type = IsDbNull(myDataTable.Rows(i)("employeefamily_type"), "")

                End With

                mya.Add(datDataTable)
            Next
            flgStatus1 = 1 'Success

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Print Employee Family ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            mya.Clear()
        End Try

        Return mya
    End Function
    ''' <summary>
    ''' Maps rptEmployeeWorkExp_Select rows into clsMstEmployeeWorkExp objects for the work history
    ''' dataset.
    ''' </summary>
    Public Function ProcessFromQueryWorkExp(ByVal ids As Collection) As ArrayList
        Dim mya As New ArrayList
        Dim mysql As String
        Dim myDataTable As New DataTable
        Dim i As Integer
        Dim datDataTable As Datasource.clsMstEmployeeWorkExp, strSQL As String
        strSQL = ""
        Dim flgStatus1 As Integer

        Try
            For i = 1 To ids.Count
                DataFill(myDataTable, _
                "rptEmployeeWorkExp_Select", CStr(ids(i)), "")
            Next

            For i = 0 To myDataTable.Rows.Count - 1
                datDataTable = New Datasource.clsMstEmployeeWorkExp
                With datDataTable
                    .employee_id = IsDbNull(myDataTable.Rows(i)("employee_id"), "")
                    .employeeworkexp_company = IsDbNull(myDataTable.Rows(i)("employeeworkexp_company"), "")
                    ' Period fields fall back to an empty string, while last salary below falls
                    ' back to 0, so a missing salary prints as zero.
                    .employeeworkexp_endperiod = IsDbNull(myDataTable.Rows(i)("employeeworkexp_endperiod"), "")
                    .employeeworkexp_id = IsDbNull(myDataTable.Rows(i)("employeeworkexp_id"), "")
                    .employeeworkexp_lastposition = IsDbNull(myDataTable.Rows(i)("employeeworkexp_lastposition"), "")
                    .employeeworkexp_lastsalary = IsDbNull(myDataTable.Rows(i)("employeeworkexp_lastsalary"), 0)
                    .employeeworkexp_startperiod = IsDbNull(myDataTable.Rows(i)("employeeworkexp_startperiod"), "")

                End With

                mya.Add(datDataTable)
            Next
            flgStatus1 = 1 'Success

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Print Employee Work Experience ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            mya.Clear()
        End Try

        Return mya
    End Function
    ''' <summary>
    ''' Maps rows from the procedure rptEmployeeTrainExp_Select into clsMstEmployeeTrainingExp
    ''' objects; the procedure name differs from the class name, so both must be searched when
    ''' tracing this dataset.
    ''' </summary>
    Public Function ProcessFromQueryTrainingExp(ByVal ids As Collection) As ArrayList
        Dim mya As New ArrayList
        Dim mysql As String
        Dim myDataTable As New DataTable
        Dim i As Integer
        Dim datDataTable As Datasource.clsMstEmployeeTrainingExp, strSQL As String
        strSQL = ""
        Dim flgStatus1 As Integer

        Try
            For i = 1 To ids.Count
                DataFill(myDataTable, _
                "rptEmployeeTrainExp_Select", CStr(ids(i)), "")
            Next

            ' Each training row becomes one object, and every field, including both period fields,
            ' falls back to an empty string.
            For i = 0 To myDataTable.Rows.Count - 1
                datDataTable = New Datasource.clsMstEmployeeTrainingExp
                With datDataTable
                    .employee_id = IsDbNull(myDataTable.Rows(i)("employee_id"), "")
                    .employeetrainingexp_endperiod = IsDbNull(myDataTable.Rows(i)("employeetrainingexp_endperiod"), "")
                    .employeetrainingexp_id = IsDbNull(myDataTable.Rows(i)("employeetrainingexp_id"), "")
                    .employeetrainingexp_name = IsDbNull(myDataTable.Rows(i)("employeetrainingexp_name"), "")
                    .employeetrainingexp_place = IsDbNull(myDataTable.Rows(i)("employeetrainingexp_place"), "")
                    .employeetrainingexp_startperiod = IsDbNull(myDataTable.Rows(i)("employeetrainingexp_startperiod"), "")
                    .employeetrainingexp_vendor = IsDbNull(myDataTable.Rows(i)("employeetrainingexp_vendor"), "")

                End With

                mya.Add(datDataTable)
            Next
            flgStatus1 = 1 'Success

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Print Employee Training Experience ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            mya.Clear()
        End Try

        Return mya
    End Function
    ''' <summary>
    ''' Maps rptEmployeeRelation_Select rows into clsMstEmployeeRelation objects for the relations
    ''' dataset.
    ''' </summary>
    Public Function ProcessFromQueryRelation(ByVal ids As Collection) As ArrayList
        Dim mya As New ArrayList
        Dim mysql As String
        Dim myDataTable As New DataTable
        Dim i As Integer
        Dim datDataTable As Datasource.clsMstEmployeeRelation, strSQL As String
        strSQL = ""
        Dim flgStatus1 As Integer

        Try
            For i = 1 To ids.Count
                DataFill(myDataTable, _
                "rptEmployeeRelation_Select", CStr(ids(i)), "")
            Next

            For i = 0 To myDataTable.Rows.Count - 1
                datDataTable = New Datasource.clsMstEmployeeRelation
                With datDataTable
                    .employee_id = IsDbNull(myDataTable.Rows(i)("employee_id"), "")
                    .employeerelation_address = IsDbNull(myDataTable.Rows(i)("employeerelation_address"), "")
                    .employeerelation_id = IsDbNull(myDataTable.Rows(i)("employeerelation_id"), "")
                    .employeerelation_name = IsDbNull(myDataTable.Rows(i)("employeerelation_name"), "")
                    .employeerelation_phone = IsDbNull(myDataTable.Rows(i)("employeerelation_phone"), "")
                    ' Two separate phone columns are read, phone and phonenumber, and each falls
                    ' back to an empty string independently.
                    .employeerelation_phonenumber = IsDbNull(myDataTable.Rows(i)("employeerelation_phonenumber"), "")
                    .employeerelation_relation = IsDbNull(myDataTable.Rows(i)("employeerelation_relation"), "")

                End With

                mya.Add(datDataTable)
            Next
            flgStatus1 = 1 'Success

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Print Employee Family Relation ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            mya.Clear()
        End Try

        Return mya
    End Function
    ''' <summary>
    ''' Maps rptEmployeeContract_Select rows into clsMstEmployeeContract objects, one per contract
    ''' row of each selected employee.
    ''' </summary>
    Public Function ProcessFromQueryContract(ByVal ids As Collection) As ArrayList
        Dim mya As New ArrayList
        Dim mysql As String
        Dim myDataTable As New DataTable
        Dim i As Integer
        Dim datDataTable As Datasource.clsMstEmployeeContract, strSQL As String
        strSQL = ""
        Dim flgStatus1 As Integer

        Try
            For i = 1 To ids.Count
                DataFill(myDataTable, _
                "rptEmployeeContract_Select", CStr(ids(i)), "")
            Next

            For i = 0 To myDataTable.Rows.Count - 1
                datDataTable = New Datasource.clsMstEmployeeContract
                With datDataTable
                    .employee_id = IsDbNull(myDataTable.Rows(i)("employee_id"), "")
                    .employeecontract_description = IsDbNull(myDataTable.Rows(i)("employeecontract_description"), "")
                    ' A null date falls back to Nothing, so the property receives its type's
                    ' default value instead of an empty string or the current time.
                    .employeecontract_enddate = IsDbNull(myDataTable.Rows(i)("employeecontract_enddate"), Nothing)
                    .employeecontract_id = IsDbNull(myDataTable.Rows(i)("employeecontract_id"), "")
                    .employeecontract_no = IsDbNull(myDataTable.Rows(i)("employeecontract_no"), "")
                    .employeecontract_startdate = IsDbNull(myDataTable.Rows(i)("employeecontract_startdate"), Nothing)
                    .employeetype_name = IsDbNull(myDataTable.Rows(i)("employeetype_name"), "")
                    .employeetypedetail_name = IsDbNull(myDataTable.Rows(i)("employeetypedetail_name"), "")
                End With

                mya.Add(datDataTable)
            Next
            flgStatus1 = 1 'Success

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Print Employee Contract ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            mya.Clear()
        End Try

        Return mya
    End Function
    ''' <summary>
    ''' Maps rptEmployeeMutation_Select rows into clsMstEmployeeMutation objects. Each failing
    ''' function shows its own message box, so one broken connection can raise up to eight boxes for
    ''' a single print or preview.
    ''' </summary>
    Public Function ProcessFromQueryMutation(ByVal ids As Collection) As ArrayList
        Dim mya As New ArrayList
        Dim mysql As String
        Dim myDataTable As New DataTable
        Dim i As Integer
        Dim datDataTable As Datasource.clsMstEmployeeMutation, strSQL As String
        strSQL = ""
        Dim flgStatus1 As Integer

        Try
            For i = 1 To ids.Count
                DataFill(myDataTable, _
                "rptEmployeeMutation_Select", CStr(ids(i)), "")
            Next

            ' With three selected employees, the eight query functions make twenty-four procedure
            ' calls in total, three in each function.
            For i = 0 To myDataTable.Rows.Count - 1
                datDataTable = New Datasource.clsMstEmployeeMutation
                With datDataTable
                    .employee_id = IsDbNull(myDataTable.Rows(i)("employee_id"), "")
                    .Department_Name = IsDbNull(myDataTable.Rows(i)("department_name"), "")
                    .Division_Name = IsDbNull(myDataTable.Rows(i)("division_name"), "")
                    ' All three mutation dates fall back to Nothing, in the same way as the
                    ' contract dates.
                    .employeemutation_date = IsDbNull(myDataTable.Rows(i)("employeemutation_date"), Nothing)
                    .employeemutation_description = IsDbNull(myDataTable.Rows(i)("employeemutation_description"), "")
                    .employeemutation_effectivedate = IsDbNull(myDataTable.Rows(i)("employeemutation_effectivedate"), Nothing)
                    .employeemutation_enddate = IsDbNull(myDataTable.Rows(i)("employeemutation_enddate"), Nothing)
                    .employeemutation_id = IsDbNull(myDataTable.Rows(i)("employeemutation_id"), "")
                    .Grade_Name = IsDbNull(myDataTable.Rows(i)("grade_name"), "")
                    .Office_Name = IsDbNull(myDataTable.Rows(i)("office_name"), "")
                    .Position_Name = IsDbNull(myDataTable.Rows(i)("position_name"), "")
                    .Unit_Name = IsDbNull(myDataTable.Rows(i)("unit_name"), "")

                End With

                mya.Add(datDataTable)
            Next
            flgStatus1 = 1 'Success

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Print Employee Mutation ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            mya.Clear()
        End Try

        Return mya
    End Function

End Class
