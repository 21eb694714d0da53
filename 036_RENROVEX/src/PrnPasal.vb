' Prints and previews warning-letter reports for the grid rows selected in the inherited print
' form. The Print and PrintPreview handlers run the same pipeline: ProcessSelectedData collects
' each selected employee_pasalid, and ProcessFromQuery runs trnpasal_SelectPrint once per id.
' ProcessFromQuery merges those results into the shared tbl_Trnwarning field and maps each merged
' row to a clsRptwarningletter object, and the resulting list feeds the embedded rptpasal.rdlc
' definition. Print hands the LocalReport to clsDirectPrinting, while Preview shows it in a modal
' ReportViewer window. A Nothing result from ProcessFromQuery stops either handler before anything
' is rendered.
Imports System.Drawing.Printing
Imports System.Xml.XPath
Imports System.Linq
Imports System.Collections
Imports Microsoft.Reporting.WinForms
Public Class PrnPasal
    Inherits clsPrintForm
#Region "Field Properties"
    ''' <summary>
    ''' Collects the rows returned for all selected ids; ProcessFromQuery clears it at the start of
    ''' each run, so it holds only the latest print job's data.
    ''' </summary>
    Friend tbl_Trnwarning As DataTable
    Friend tbl_Trnwarningdetail As DataTable
#End Region
#Region "Method"
    Sub New()
        MyBase.New()
        ' Both fields start with the warning-letter schema, so ProcessFromQuery can Clear and
        ' Merge into them without a null check.
        tbl_Trnwarning = CreateTblWarningletter()
        tbl_Trnwarningdetail = CreateTblWarningletter()
    End Sub

    ''' <summary>
    ''' Builds the empty schema that serves as fill target and merge destination for
    ''' trnpasal_SelectPrint results. No primary key is set, so Merge appends incoming rows instead
    ''' of matching them against existing ones.
    ''' </summary>
    Public Shared Function CreateTblWarningletter() As DataTable
        Dim tblTemp As New DataTable
        tblTemp.Columns.Clear()

        tblTemp.Columns.Add(New DataColumn("employee_pasalid", GetType(String)))
        tblTemp.Columns.Add(New DataColumn("employee_pasaldate", GetType(Date)))
        tblTemp.Columns.Add(New DataColumn("employee_enddate", GetType(Date)))
        tblTemp.Columns.Add(New DataColumn("employee_personalid", GetType(String)))
        tblTemp.Columns.Add(New DataColumn("employee_name", GetType(String)))
        tblTemp.Columns.Add(New DataColumn("employee_pasalline", GetType(Long)))
        tblTemp.Columns.Add(New DataColumn("pasal_id", GetType(String)))
        tblTemp.Columns.Add(New DataColumn("employee_description", GetType(String)))
        tblTemp.Columns.Add(New DataColumn("employee_warning", GetType(String)))
        tblTemp.Columns.Add(New DataColumn("employee_createdate", GetType(DateTime)))
        tblTemp.Columns.Add(New DataColumn("employee_createby", GetType(String)))
        tblTemp.Columns.Add(New DataColumn("employee_modifyby", GetType(String)))
        tblTemp.Columns.Add(New DataColumn("employee_modifydate", GetType(DateTime)))
        tblTemp.Columns.Add(New DataColumn("pimpinan_name", GetType(String)))
        tblTemp.Columns.Add(New DataColumn("position_pimpinan", GetType(String)))

        tblTemp.Columns("employee_pasalid").DefaultValue = ""
        ' DefaultValue reads Now once, when the table is built, so every later row without its own
        ' value gets that same creation-time timestamp, not the time the row was added.
        tblTemp.Columns("employee_pasaldate").DefaultValue = Now
        tblTemp.Columns("employee_enddate").DefaultValue = Now
        tblTemp.Columns("employee_personalid").DefaultValue = ""
        tblTemp.Columns("employee_name").DefaultValue = ""
        tblTemp.Columns("employee_pasalline").DefaultValue = 0
        tblTemp.Columns("pasal_id").DefaultValue = ""
        tblTemp.Columns("employee_description").DefaultValue = ""
        tblTemp.Columns("employee_warning").DefaultValue = ""
        tblTemp.Columns("employee_createdate").DefaultValue = Now
        tblTemp.Columns("employee_createby").DefaultValue = ""
        tblTemp.Columns("employee_modifyby").DefaultValue = ""
        tblTemp.Columns("employee_modifydate").DefaultValue = Now
        tblTemp.Columns("pimpinan_name").DefaultValue = ""
        tblTemp.Columns("position_pimpinan").DefaultValue = ""

        Return tblTemp
    End Function

    ''' <summary>
    ''' Narrower schema holding only the line-level columns of the warning-letter table, with the
    ''' same defaults and the same one-time Now timestamps.
    ''' </summary>
    Public Shared Function CreateTblWarningletterdetail() As DataTable
        Dim tblTemp As New DataTable
        tblTemp.Columns.Clear()
        tblTemp.Columns.Add(New DataColumn("employee_pasalid", GetType(String)))
        tblTemp.Columns.Add(New DataColumn("employee_pasalline", GetType(Long)))
        tblTemp.Columns.Add(New DataColumn("pasal_id", GetType(String)))
        tblTemp.Columns.Add(New DataColumn("employee_description", GetType(String)))
        tblTemp.Columns.Add(New DataColumn("employee_createdate", GetType(DateTime)))
        tblTemp.Columns.Add(New DataColumn("employee_createby", GetType(String)))
        tblTemp.Columns.Add(New DataColumn("employee_modifyby", GetType(String)))
        tblTemp.Columns.Add(New DataColumn("employee_modifydate", GetType(DateTime)))

        tblTemp.Columns("employee_pasalid").DefaultValue = ""
        tblTemp.Columns("employee_pasalline").DefaultValue = 0
        tblTemp.Columns("pasal_id").DefaultValue = ""
        tblTemp.Columns("employee_description").DefaultValue = ""
        tblTemp.Columns("employee_createdate").DefaultValue = Now
        tblTemp.Columns("employee_createby").DefaultValue = ""
        tblTemp.Columns("employee_modifyby").DefaultValue = ""
        tblTemp.Columns("employee_modifydate").DefaultValue = Now
        Return tblTemp
    End Function

    ''' <summary>
    ''' Runs on the base form's Print event: it collects ids, builds report objects, binds them to
    ''' the embedded RDLC and hands the LocalReport to clsDirectPrinting without showing a viewer.
    ''' </summary>
    Public Sub uiTrnkkuwtdetail_Print(ByVal sender As Object) Handles MyBase.Print
        Dim localReport As New LocalReport
        Dim reportCollection As ArrayList
        Dim selectedRow As ArrayList

        Dim MenuAssembly As System.Reflection.Assembly

        Dim DirectPrint As New clsDirectPrinting

        Dim Ids As Collection

        Dim datasource As New ReportDataSource
        ' Signature name and position come from getSetting; these parameter names must match
        ' parameters declared in rptpasal.rdlc, or SetParameters throws.
        Dim pkkuwt_by_name_left As New ReportParameter("PKKUWT_BY_NAME_LEFT", getSetting("PKKUWT_BY_NAME_LEFT"))
        Dim pkkuwt_position_left As New ReportParameter("PKKUWT_POSITION_LEFT", getSetting("PKKUWT_POSITION_LEFT"))
        selectedRow = New ArrayList
        reportCollection = New ArrayList
        Ids = New Collection


        MenuAssembly = Me.GetType().Assembly
        Dim strReportPathName As String
        strReportPathName = ""
        Ids = ProcessSelectedData(DataRows)
        reportCollection = ProcessFromQuery(Ids)
        ' ProcessFromQuery returns Nothing only after it has already shown an error, so exiting
        ' silently here avoids a second message. An empty selection instead yields an empty list,
        ' and the report still prints.
        If reportCollection Is Nothing Then Exit Sub
        strReportPathName = "RENROVEX.rptpasal.rdlc"
        ' The data source name must equal the dataset name inside the RDLC definition, otherwise
        ' the report cannot bind its rows.
        datasource.Name = "RENROVEX_Datasource_clsRptwarningletter"
        datasource.Value = reportCollection
        ' The resource name is the assembly's root namespace plus the file name; a wrong name
        ' makes GetManifestResourceStream return Nothing, and the definition cannot load.
        localReport.LoadReportDefinition(MenuAssembly.GetManifestResourceStream(strReportPathName))
        localReport.EnableExternalImages = True
        localReport.EnableHyperlinks = True
        localReport.SetParameters(New ReportParameter() {pkkuwt_by_name_left, pkkuwt_position_left})

        ' Clearing before Add keeps exactly one data source bound under that name.
        localReport.DataSources.Clear()
        localReport.DataSources.Add(datasource)

        DirectPrint.GenerateReport(localReport)

    End Sub

    ''' <summary>
    ''' Runs on PrintPreview with the same pipeline as the print handler, but renders the report in
    ''' a ReportViewer docked in a temporary 800 by 600 modal form.
    ''' </summary>
    Public Sub uiTrnkkuwtdetail_Preview(ByVal sender As Object) Handles MyBase.PrintPreview
        Dim rFORM As New Form
        Dim reportViewer1 As New ReportViewer
        Dim reportCollection As ArrayList
        Dim selectedRow As ArrayList

        Dim MenuAssembly As System.Reflection.Assembly
        Dim Ids As Collection
        Dim reportDataSource As New ReportDataSource
        Dim pkkuwt_by_name_left As New ReportParameter("PKKUWT_BY_NAME_LEFT", getSetting("PKKUWT_BY_NAME_LEFT"))
        Dim pkkuwt_position_left As New ReportParameter("PKKUWT_POSITION_LEFT", getSetting("PKKUWT_POSITION_LEFT"))
        selectedRow = New ArrayList
        reportCollection = New ArrayList
        Ids = New Collection


        MenuAssembly = Me.GetType().Assembly
        Dim strReportPathName As String
        strReportPathName = ""
        Ids = ProcessSelectedData(DataRows)
        reportCollection = ProcessFromQuery(Ids)
        ' The viewer and form are created before the data check, so they are disposed here when
        ' there is nothing to show.
        If reportCollection Is Nothing Then
            reportViewer1.Dispose()
            rFORM.Dispose()
            Exit Sub
        End If
        strReportPathName = "RENROVEX.rptpasal.rdlc"
        reportDataSource.Name = "RENROVEX_Datasource_clsRptwarningletter"
        reportDataSource.Value = reportCollection
        ' Using closes the resource stream once LoadReportDefinition has read it.
        Using rptStream As System.IO.Stream = MenuAssembly.GetManifestResourceStream(strReportPathName)
            reportViewer1.LocalReport.LoadReportDefinition(rptStream)
        End Using
        reportViewer1.LocalReport.EnableExternalImages = True
        reportViewer1.LocalReport.EnableHyperlinks = True
        reportViewer1.LocalReport.SetParameters(New ReportParameter() {pkkuwt_by_name_left, pkkuwt_position_left})

        reportViewer1.LocalReport.DataSources.Clear()
        reportViewer1.LocalReport.DataSources.Add(reportDataSource)
        ' RefreshReport renders with the definition, parameters and data source set above, so all
        ' of them must be in place before this call.
        reportViewer1.RefreshReport()

        rFORM.SuspendLayout()
        rFORM.Controls.Remove(reportViewer1)

        rFORM.ResumeLayout()
        rFORM.Controls.Add(reportViewer1)
        reportViewer1.Dock = DockStyle.Fill
        rFORM.Width = 800
        rFORM.Height = 600
        rFORM.StartPosition = FormStartPosition.CenterScreen

        rFORM.ShowInTaskbar = False
        Try
            ' ShowDialog blocks until the window closes, with FRMui as owner; Finally then
            ' disposes the form, which also disposes the docked viewer as one of its controls.
            rFORM.ShowDialog(FRMui)
        Finally
            rFORM.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns a 1-based Collection of employee_pasalid strings, in the order of the inherited
    ''' DataRows selection. CStr on a DBNull cell value throws, so every selected row needs an id.
    ''' </summary>
    Public Overloads Function ProcessSelectedData(ByVal rows As DataGridViewSelectedRowCollection) As Collection
        Dim Ids As Collection
        Dim id As String
        Dim i As Integer

        Ids = New Collection
        For i = 0 To DataRows.Count - 1
            id = CStr(DataRows(i).Cells("employee_pasalid").Value)
            Ids.Add(id)
        Next

        Return Ids
    End Function

    ''' <summary>
    ''' Loads the print rows for every id and turns each one into a clsRptwarningletter for the RDLC
    ''' data source. The local tbl_Trnwarning hides the field of the same name: each id is filled
    ''' into the local table and then merged into Me.tbl_Trnwarning, which is the table the mapping
    ''' loop reads.
    ''' </summary>
    Public Overloads Function ProcessFromQuery(ByVal ids As Collection) As ArrayList
        Dim reportCollection As New ArrayList
        Dim datasource As RENROVEX.Datasource.clsRptwarningletter
        Dim tbl_Trnwarning As DataTable = CreateTblWarningletter()
        Dim i As Integer
        Dim k As Integer
        Dim pasalID As String
        pasalID = ""
        Try


            Me.tbl_Trnwarning.Clear()
            ' Collection indexes start at 1, hence the loop from 1 to Count.
            For i = 1 To ids.Count
                DataFill(tbl_Trnwarning, "trnpasal_SelectPrint", CStr(ids.Item(i)), "")
                Me.tbl_Trnwarning.Merge(tbl_Trnwarning)
            Next


            For i = 0 To Me.tbl_Trnwarning.Rows.Count - 1
                datasource = New RENROVEX.Datasource.clsRptwarningletter
                ' urut numbers rows within each run of consecutive rows that share an
                ' employee_pasalid. Because k starts at 0 and pasalID at empty, the first row gets
                ' 1 either way. Ids A, A, B, A give urut 1, 2, 1, 1, since only the previous row
                ' is compared.
                If pasalID = IsDbNull(Me.tbl_Trnwarning.Rows(i).Item("employee_pasalid"), "") Then
                    k = k + 1
                Else
                    k = 1
                End If
                With datasource
                    .employee_pasalid = IsDbNull(Me.tbl_Trnwarning.Rows(i).Item("employee_pasalid"), "")
                    .employee_personalid = IsDbNull(Me.tbl_Trnwarning.Rows(i).Item("employee_personalid"), "")
                    .employee_name = IsDbNull(Me.tbl_Trnwarning.Rows(i).Item("employee_name"), "")
                    .employee_pasaldate = IsDbNull(Me.tbl_Trnwarning.Rows(i).Item("employee_pasaldate"), Nothing)
                    ' start_date is the day, two spaces, the text month2bulan returns for the
                    ' month number, two spaces and the year. Day 7 of month 3 gives "7  " followed
                    ' by month2bulan(3). A date that arrives as Date.MinValue maps to empty text.
                    .start_date = If(.employee_pasaldate = Date.MinValue, "", CStr(.employee_pasaldate.Day) & "  " & month2bulan(.employee_pasaldate.Month) & "  " & .employee_pasaldate.Year)
                    .employee_enddate = IsDbNull(Me.tbl_Trnwarning.Rows(i).Item("employee_enddate"), Nothing)
                    ' pasal_huruf, position_name and several columns below are not part of
                    ' CreateTblWarningletter's schema, so they must come from the query result. A
                    ' missing column throws, and the Catch block reports it.
                    .pasal_huruf = IsDbNull(Me.tbl_Trnwarning.Rows(i).Item("pasal_huruf"), "")
                    .position_name = IsDbNull(Me.tbl_Trnwarning.Rows(i).Item("position_name"), "")
                    .pasal_name = IsDbNull(Me.tbl_Trnwarning.Rows(i).Item("pasal_name"), "")
                    .department_name = IsDbNull(Me.tbl_Trnwarning.Rows(i).Item("department_name"), "")
                    .division_name = IsDbNull(Me.tbl_Trnwarning.Rows(i).Item("division_name"), "")
                    .employee_warning = IsDbNull(Me.tbl_Trnwarning.Rows(i).Item("employee_warning"), "")
                    .pasal_descr = IsDbNull(Me.tbl_Trnwarning.Rows(i).Item("pasal_descr"), "")
                    .employee_description = IsDbNull(Me.tbl_Trnwarning.Rows(i).Item("employee_description"), "")
                    .urut = k
                    ' name_pasal is set only for these two employee_warning values, "Pertama"
                    ' giving "Kedua" and "Kedua" giving "Ketiga". Any other value leaves it at
                    ' whatever clsRptwarningletter starts with.
                    If IsDbNull(Me.tbl_Trnwarning.Rows(i).Item("employee_warning"), "") = "Pertama" Then
                        .name_pasal = "Kedua"
                    ElseIf IsDbNull(Me.tbl_Trnwarning.Rows(i).Item("employee_warning"), "") = "Kedua" Then
                        .name_pasal = "Ketiga"
                    End If
                    .name_pimpinan = IsDbNull(Me.tbl_Trnwarning.Rows(i).Item("pimpinan_name"), "")
                    .position_pimpinan = IsDbNull(Me.tbl_Trnwarning.Rows(i).Item("position_pimpinan"), "")
                End With
                ' Saved after the row is mapped so the next row can compare against it.
                pasalID = IsDbNull(Me.tbl_Trnwarning.Rows(i).Item("employee_pasalid"), "")
                reportCollection.Add(datasource)

            Next
        Catch ex As Exception
            ' Any failure while filling or mapping shows a message and returns Nothing, so no
            ' partial list is printed.
            MessageBox.Show(ex.Message, "Print Pasal ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing
        End Try

        Return reportCollection
    End Function
#End Region
End Class
