' Turns the grid rows the user has selected into a leave report, which is either sent to the
' printer or shown in a preview window. The Print and PrintPreview handlers both follow the same
' path. ProcessSelectedData builds a lookup key for each selected row. ProcessFromQuery fetches
' the stored rows for those keys and maps them into clsMstEmployee_leave objects. The resulting
' list is bound to the embedded rptLeave.rdlc definition. tbl_MstEmployeetraining is cleared and
' refilled on every run, while last_ids keeps growing across runs for the life of the instance.
Imports Microsoft.Reporting.WinForms
Imports System.Windows.Forms
Imports LEAVE01HR.Datasource
Public Class PrnMain_Training
    Inherits clsPrintForm


    ''' <summary>
    ''' Holds the merged query results of the latest ProcessFromQuery call; it is cleared at the
    ''' start of each call.
    ''' </summary>
    Friend tbl_MstEmployeetraining As DataTable
    ''' <summary>
    ''' Gathers every key passed through ProcessSelectedData and is never cleared, so repeated
    ''' prints keep adding the same keys.
    ''' </summary>
    Private last_ids As Collection

    ''' <summary>
    ''' Builds the empty schema used both for the shared table and for the per-key temporary table,
    ''' with string, date and Int64 columns and default values for new rows.
    ''' </summary>
    Public Shared Function CreateTblEmployeeleave() As DataTable
        Dim tempTable As DataTable = New DataTable

        tempTable.Columns.Clear()
        tempTable.Columns.Add(New DataColumn("employee_id", GetType(System.String)))
        tempTable.Columns.Add(New DataColumn("Employee_name", GetType(System.String)))
        tempTable.Columns.Add(New DataColumn("Employee_personalid", GetType(System.String)))
        tempTable.Columns.Add(New DataColumn("Employee_entrydate", GetType(System.DateTime)))
        tempTable.Columns.Add(New DataColumn("Employee_outdate", GetType(System.DateTime)))
        tempTable.Columns.Add(New DataColumn("Employee_gender", GetType(System.String)))
        tempTable.Columns.Add(New DataColumn("Employee_religion", GetType(System.String)))
        tempTable.Columns.Add(New DataColumn("Employee_maritalstatus", GetType(System.String)))
        tempTable.Columns.Add(New DataColumn("Employee_address1", GetType(System.String)))
        tempTable.Columns.Add(New DataColumn("Employee_notelp1", GetType(System.String)))
        tempTable.Columns.Add(New DataColumn("Division_Name", GetType(System.String)))
        tempTable.Columns.Add(New DataColumn("Department_Name", GetType(System.String)))
        tempTable.Columns.Add(New DataColumn("Unit_Name", GetType(System.String)))
        tempTable.Columns.Add(New DataColumn("Position_Name", GetType(System.String)))
        tempTable.Columns.Add(New DataColumn("Grade_Name", GetType(System.String)))
        tempTable.Columns.Add(New DataColumn("Employee_date", GetType(System.DateTime)))
        tempTable.Columns.Add(New DataColumn("employee_leaveid", GetType(System.String)))
        tempTable.Columns.Add(New DataColumn("leave_id", GetType(System.String)))
        tempTable.Columns.Add(New DataColumn("leave_year", GetType(System.String)))
        tempTable.Columns.Add(New DataColumn("cuti_name", GetType(System.String)))
        tempTable.Columns.Add(New DataColumn("cuti_id", GetType(System.String)))
        tempTable.Columns.Add(New DataColumn("employee_leavestart", GetType(System.DateTime)))
        tempTable.Columns.Add(New DataColumn("employee_leaveend", GetType(System.DateTime)))
        tempTable.Columns.Add(New DataColumn("employee_totalleave", GetType(System.Int64)))
        tempTable.Columns.Add(New DataColumn("employee_description", GetType(System.String)))

        tempTable.Columns("employee_id").DefaultValue = ""
        tempTable.Columns("Employee_name").DefaultValue = ""
        tempTable.Columns("Employee_personalid").DefaultValue = ""
        ' Now is evaluated once here, so every date default equals the time this table was
        ' created, not the time a row is added.
        tempTable.Columns("Employee_entrydate").DefaultValue = Now
        tempTable.Columns("Employee_outdate").DefaultValue = Now
        tempTable.Columns("Employee_gender").DefaultValue = ""
        tempTable.Columns("Employee_religion").DefaultValue = ""
        tempTable.Columns("Employee_maritalstatus").DefaultValue = ""
        tempTable.Columns("Employee_address1").DefaultValue = ""
        tempTable.Columns("Employee_notelp1").DefaultValue = ""
        tempTable.Columns("Division_Name").DefaultValue = ""
        tempTable.Columns("Department_Name").DefaultValue = ""
        tempTable.Columns("Unit_Name").DefaultValue = ""
        tempTable.Columns("Position_Name").DefaultValue = ""
        tempTable.Columns("Grade_Name").DefaultValue = ""
        tempTable.Columns("Employee_date").DefaultValue = Now
        tempTable.Columns("employee_leaveid").DefaultValue = ""
        tempTable.Columns("leave_id").DefaultValue = ""
        tempTable.Columns("cuti_id").DefaultValue = ""
        tempTable.Columns("employee_leavestart").DefaultValue = Now
        tempTable.Columns("employee_leaveend").DefaultValue = Now
        ' leave_year and cuti_name get no default, so new rows leave them null.
        tempTable.Columns("employee_totalleave").DefaultValue = 0
        tempTable.Columns("employee_description").DefaultValue = ""

        Return tempTable
    End Function

    ''' <summary>
    ''' The table must exist before ProcessFromQuery runs, because that method clears and merges
    ''' into it without a null check.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        tbl_MstEmployeetraining = CreateTblEmployeeleave()
        last_ids = New Collection
    End Sub


    ''' <summary>
    ''' Runs when the base form raises Print: it builds the data, loads the report from the
    ''' assembly's embedded resources and sends it straight to the printer through
    ''' clsDirectPrinting.
    ''' </summary>
    Public Sub uiMstEmployeeTraining_Print(ByVal sender As Object) Handles Me.Print

        Dim p As New clsDirectPrinting
        Dim report As New LocalReport
        Dim objArgs As ReportParameter

        Dim pagebrks As New ArrayList
        Dim assembly As Reflection.Assembly = Me.GetType.Assembly
        Dim uri As String
        Dim args As ReportParameter

        Dim list_ As New ArrayList
        Dim List_ids As New Collection

        Dim report_data As New ReportDataSource
        Dim reportName As String = ""


        args = New ReportParameter("imageURL", SptServer + "/Solutions/images/" + "jpg")
        ' The selection is read from DataRows at the moment of printing, so the report covers only
        ' the rows highlighted then.
        List_ids = ProcessSelectedData(DataRows)
        list_ = ProcessFromQuery(List_ids)

        reportName = "LEAVE01HR.rptLeave.rdlc"

        ' This name must match the dataset name declared inside the rdlc, or the report renders
        ' with no data.
        report_data.Name = "LEAVE01HR_Datasource_clsMstEmployee_leave"

        report_data.Value = list_


        ' The resource name is the root namespace plus the file name; a wrong name gives
        ' GetManifestResourceStream a Nothing stream.
        report.LoadReportDefinition(assembly.GetManifestResourceStream(reportName))
        report.EnableExternalImages = True
        report.EnableHyperlinks = True
        ' An empty parameter array is passed, so the report uses its own default parameter values.
        report.SetParameters(New ReportParameter() {})
        report.DataSources.Clear()
        report.DataSources.Add(report_data)
        p.GenerateReport(report)


    End Sub

    ''' <summary>
    ''' Runs when the base form raises PrintPreview and uses the same data path as printing, but
    ''' hosts the report in a ReportViewer on a new form.
    ''' </summary>
    Public Sub uiMstEmployeeTraining_Preview(ByVal sender As Object) Handles Me.PrintPreview


        Dim form1 As New Form
        Dim report As New LocalReport
        Dim report_viewer As New ReportViewer
        Dim pagebrks As New ArrayList
        Dim assembly As Reflection.Assembly = Me.GetType.Assembly
        Dim uri As String
        Dim args As ReportParameter

        Dim list_ As New ArrayList
        Dim List_ids As New Collection

        Dim report_data As New ReportDataSource
        Dim reportName As String = ""

        List_ids = ProcessSelectedData(DataRows)
        list_ = ProcessFromQuery(List_ids)

        reportName = "LEAVE01HR.rptLeave.rdlc"

        report_data.Name = "LEAVE01HR_Datasource_clsMstEmployee_leave"

        report_data.Value = list_

        report_viewer.LocalReport.LoadReportDefinition(assembly.GetManifestResourceStream(reportName))
        report_viewer.LocalReport.EnableExternalImages = True
        report_viewer.LocalReport.EnableHyperlinks = True

        report_viewer.LocalReport.DataSources.Clear()
        report_viewer.LocalReport.DataSources.Add(report_data)
        report_viewer.RefreshReport()

        form1.SuspendLayout()
        form1.Controls.Remove(report_viewer)
        form1.ResumeLayout()
        form1.Controls.Add(report_viewer)
        report_viewer.Dock = DockStyle.Fill

        ' The preview opens as a fixed 800 by 600 modal dialog, centred on screen and owned by
        ' FRMui; the form is disposed once the user closes it.
        form1.Width = 800
        form1.Height = 600
        form1.StartPosition = FormStartPosition.CenterScreen
        form1.ShowInTaskbar = False
        form1.ShowDialog(FRMui)
        form1.Dispose()
    End Sub

    ''' <summary>
    ''' Walks DataRows and returns one key per selected row, formed by joining employee_id and
    ''' employee_leaveid with no separator; for example "E01" and "L05" give "E01L05". Each key is
    ''' also appended to last_ids.
    ''' </summary>
    Public Function ProcessSelectedData(ByVal rows As DataGridViewSelectedRowCollection) As Collection
        Dim ls_id As String
        Dim selected As New Collection
        Dim tmp_id As String = ""
        Dim i As Integer

        With DataRows
            For i = 0 To DataRows.Count - 1
                ls_id = DataRows.Item(i).Cells("employee_id").Value & _
                CStr(DataRows.Item(i).Cells("employee_leaveid").Value)

                selected.Add(ls_id)
                last_ids.Add(ls_id)
            Next
        End With
        ProcessSelectedData = selected

    End Function
    ''' <summary>
    ''' Runs the MstEmployeeleave_Select_Form query once per key and merges every result into the
    ''' shared table. Each merged row then becomes one clsMstEmployee_leave object, and the list
    ''' keeps the row order of the merged table.
    ''' </summary>
    Public Function ProcessFromQuery(ByVal ids As Collection) As ArrayList

        Dim ls_ As New ArrayList
        Dim c_total As Integer

        Dim i As Integer
        Dim tmp_id As String
        Dim tbl_MstEmployeetraining_tmp As DataTable
        Dim obj As clsMstEmployee_leave
        tbl_MstEmployeetraining_tmp = CreateTblEmployeeleave()
        tmp_id = ""
        Try
            tbl_MstEmployeetraining.Clear()

            ' Collection indexes start at 1, so the loop runs from 1 to Count.
            For i = 1 To ids.Count
                DataFill(tbl_MstEmployeetraining_tmp, "MstEmployeeleave_Select_Form", ids(i), "")

                ' Merge also adds columns the query returns that the base schema lacks, such as
                ' total_leave, cuti_pakai and sisa_cuti. The mapping below relies on them being
                ' there.
                tbl_MstEmployeetraining.Merge(tbl_MstEmployeetraining_tmp)
            Next

            With tbl_MstEmployeetraining
                For i = 0 To tbl_MstEmployeetraining.Rows.Count - 1
                    obj = New clsMstEmployee_leave

                    ' c_total counts consecutive rows that share an employee_id and starts again
                    ' at 1 whenever the id changes. For rows with ids A, A, B it takes the values
                    ' 1, 2, 1.
                    If tmp_id = clsUtil.IsDbNull(tbl_MstEmployeetraining.Rows(i).Item("employee_id"), "") Then

                        c_total += 1
                    Else
                        c_total = 1
                    End If
                    With obj
                        ' employee_id is assigned directly, without the IsDbNull fallback used for
                        ' the other fields.
                        .employee_id = tbl_MstEmployeetraining.Rows(i).Item("employee_id")
                        .employee_personalid = clsUtil.IsDbNull(tbl_MstEmployeetraining.Rows(i).Item("employee_personalid"), "")
                        .employee_name = clsUtil.IsDbNull(tbl_MstEmployeetraining.Rows(i).Item("employee_name"), "")
                        .Department_Name = clsUtil.IsDbNull(tbl_MstEmployeetraining.Rows(i).Item("department_name"), "")
                        ' A null entry date falls back to the current time, and null leave counts
                        ' fall back to 0.
                        .employee_entrydate = clsUtil.IsDbNull(tbl_MstEmployeetraining.Rows(i).Item("employee_entrydate"), Now)
                        .employee_address1 = clsUtil.IsDbNull(tbl_MstEmployeetraining.Rows(i).Item("employee_address1"), "")

                        .employee_notelp1 = clsUtil.IsDbNull(tbl_MstEmployeetraining.Rows(i).Item("employee_notelp1"), "")
                        .total_leave = clsUtil.IsDbNull(tbl_MstEmployeetraining.Rows(i).Item("total_leave"), 0)
                        .cuti_pakai = clsUtil.IsDbNull(tbl_MstEmployeetraining.Rows(i).Item("cuti_pakai"), 0)
                        .sisa_cuti = clsUtil.IsDbNull(tbl_MstEmployeetraining.Rows(i).Item("sisa_cuti"), 0)
                        .cuti_name = clsUtil.IsDbNull(tbl_MstEmployeetraining.Rows(i).Item("cuti_name"), "")
                    End With
                    ' This row's id is stored for comparison with the next row's id.
                    tmp_id = clsUtil.IsDbNull(tbl_MstEmployeetraining.Rows(i).Item("employee_id"), "")
                    ls_.Add(obj)
                Next
            End With

        Catch ex As Exception

            ' On any failure the error is shown and the objects built so far are returned, so the
            ' report may still print with only part of the data.
            MessageBox.Show(ex.Message, "Print Employee training", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ProcessFromQuery = ls_
            Exit Function
        End Try
        ProcessFromQuery = ls_

    End Function
End Class
