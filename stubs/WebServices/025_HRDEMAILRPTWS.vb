' Stand-in server side of part 025_HRDEMAILRPTWS (uiRptSlipGajiJt, the payslip report, its PDFs
' and mails): a period's payslip lines from the view hrdSlipGaji_Select (trn_payrollhistory with
' the employee's organisation, position, account and component), filtered by the client's
' criteria (division_id, department_id, unit_id or employee_personalid; empty = all).
Imports System.Web.Services
Imports Npgsql

Partial Public Class ws
    ''' <summary>
    ''' Rows of hrdSlipGaji_Select for the period, the given criteria SQL kept as it is; the other
    ''' filters (the older proxy's department, NIK and unit) apply when given.
    ''' </summary>
    Private Shared Function SlipGajiTable(ByVal columns As String, ByVal criteria As String, ByVal tahun As Integer, ByVal bulan As Integer,
                                          ByVal department_id As String, ByVal NIK As String, ByVal unit_id As String) As DataSet
        Dim dataset As New DataSet
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand()
            Dim sql As String = "SELECT " & columns & " FROM hrdSlipGaji_Select WHERE payrollhistory_year = @tahun AND payrollhistory_month = @bulan"
            If Not String.IsNullOrWhiteSpace(criteria) Then sql &= " AND (" & criteria & ")"
            For Each filter As KeyValuePair(Of String, String) In {New KeyValuePair(Of String, String)("department_id", department_id),
                                                                 New KeyValuePair(Of String, String)("employee_personalid", NIK),
                                                                 New KeyValuePair(Of String, String)("unit_id", unit_id)}
                If String.IsNullOrEmpty(filter.Value) Then Continue For
                sql &= " AND " & filter.Key & " = @" & filter.Key
                command.Parameters.AddWithValue("@" & filter.Key, filter.Value)
            Next
            command.CommandText = sql & " ORDER BY employee_personalid" & If(columns = "*", ", rowid", "")
            command.Connection = connection
            command.Parameters.AddWithValue("@tahun", tahun)
            command.Parameters.AddWithValue("@bulan", bulan)
            Using adapter As New NpgsqlDataAdapter(command)
                adapter.Fill(dataset, "datatable")
            End Using
        End Using
        Return dataset
    End Function

    ''' <summary>A period's payslip lines, an employee's lines together.</summary>
    <WebMethod()>
    Public Function RetrieveReportSlipGaji(ByRef dataset As DataSet, ByVal criteria As String, ByVal department_id As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal NIK As String, ByVal unit_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = SlipGajiTable("*", criteria, tahun, bulan, department_id, NIK, unit_id)
        Return True
    End Function

    ''' <summary>The same lines (with component_id, employee_mail and the dates), ordered by employee number.</summary>
    <WebMethod()>
    Public Function RetrieveReportSlipGajipdf(ByRef dataset As DataSet, ByVal criteria As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = SlipGajiTable("*", criteria, tahun, bulan, Nothing, Nothing, Nothing)
        Return True
    End Function

    ''' <summary>One row per employee with payslip lines in the period: number, name, department, mail address.</summary>
    <WebMethod()>
    Public Function RetrieveReportSlipGajiemail(ByRef dataset As DataSet, ByVal criteria As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = SlipGajiTable("DISTINCT employee_personalid, department_name, employee_name, employee_mail", criteria, tahun, bulan, Nothing, Nothing, Nothing)
        Return True
    End Function
End Class
