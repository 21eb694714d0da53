' Stand-in server side of part 029_HRDABSRPTWS (uiRptAbsensi, uiRptAbsensiByCriteria, attendance
' reports): the absence rows of a date range from view hrdabs_absence_report.
Imports System.Web.Services
Imports Npgsql

Partial Public Class ws
    ''' <summary>Tables(0): the absence rows dated date_from..date_to (days, times ignored).</summary>
    <WebMethod()>
    Public Function RetrieveReportAbsensi(ByRef dataset As DataSet, ByVal date_from As Date, ByVal date_to As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = AbsReport(date_from, date_to, "")
        Return True
    End Function

    ''' <summary>As RetrieveReportAbsensi, narrowed by criteria (the screen's SQL condition, kept as given; "" = all).</summary>
    <WebMethod()>
    Public Function RetrieveReportAbsensiByCriteria(ByRef dataset As DataSet, ByVal date_from As Date, ByVal date_to As Date, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = AbsReport(date_from, date_to, criteria)
        Return True
    End Function

    Private Shared Function AbsReport(ByVal date_from As Date, ByVal date_to As Date, ByVal criteria As String) As DataSet
        Dim result As New DataSet
        Dim condition As String = If(String.IsNullOrWhiteSpace(criteria), "", " AND (" & criteria & ")")
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand("SELECT * FROM hrdabs_absence_report WHERE absence_date::date BETWEEN @from AND @to" & condition & " ORDER BY absence_date, employee_personalid", connection)
            command.Parameters.AddWithValue("@from", date_from.Date)
            command.Parameters.AddWithValue("@to", date_to.Date)
            Using adapter As New NpgsqlDataAdapter(command)
                adapter.Fill(result, "datatable")
            End Using
        End Using
        Return result
    End Function
End Class
