' Stand-in server side of part 040_TELTETRA (uiRptAbsen, uiRptInsentif): a month's attendance recap
' rows (view teltetra_absen_report) and task incentive rows (view teltetra_insentif_report).
Imports System.Web.Services
Imports Npgsql

Partial Public Class ws
    ''' <summary>Tables(0): the recap rows of tahun/bulan, of department_id and unit_id ("0" or "" = all).</summary>
    <WebMethod()>
    Public Function RetrieveReportAbsen(ByRef dataset As DataSet, ByVal department_id As String, ByVal tahun As String, ByVal bulan As String, ByVal unit_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = TelReport("teltetra_absen_report", "(@department IN ('', '0') OR department_id = @department) AND (@unit IN ('', '0') OR unit_id = @unit)", tahun, bulan, _
                            New NpgsqlParameter("@department", If(department_id, "")), New NpgsqlParameter("@unit", If(unit_id, "")))
        Return True
    End Function

    ''' <summary>Tables(0): the incentive rows of tahun/bulan, narrowed by criteria (the screen's SQL condition, kept as given; "" = all).</summary>
    <WebMethod()>
    Public Function RetrieveReportInsentif(ByRef dataset As DataSet, ByVal criteria As String, ByVal tahun As String, ByVal bulan As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = TelReport("teltetra_insentif_report", If(String.IsNullOrWhiteSpace(criteria), "true", "(" & criteria & ")"), tahun, bulan)
        Return True
    End Function

    Private Shared Function TelReport(ByVal view As String, ByVal condition As String, ByVal tahun As String, ByVal bulan As String, ByVal ParamArray filters() As NpgsqlParameter) As DataSet
        Dim result As New DataSet
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand("SELECT * FROM " & view & " WHERE tahun = @year AND bulan = @month AND " & condition & " ORDER BY employee_personalid", connection)
            command.Parameters.AddWithValue("@year", If(tahun, "").Trim)
            command.Parameters.AddWithValue("@month", If(bulan, "").Trim)
            command.Parameters.AddRange(filters)
            Using adapter As New NpgsqlDataAdapter(command)
                adapter.Fill(result, "datatable")
            End Using
        End Using
        Return result
    End Function
End Class
