' Stand-in server side of part 020_HRDSLIPRPTWS (its screens call it through 022's wsSalsummary
' proxy): the salary recap reports, read from the posted salary lines
' (db/020_HRDSLIPRPTWS.sql: hrdPayrollhistory_Select per line, hrdPayrollRekap_Employee per employee).
Imports System.Web.Services
Imports Npgsql

Partial Public Class ws
    ''' <summary>The amount columns of hrdPayrollRekap_Employee that the department/office/unit recaps total.</summary>
    Private Shared ReadOnly SlipRekapAmounts As String() = {"Gaji_Pokok", "Tunj_Jabatan", "Uang_Transport", "Uang_makan", "UML",
        "Tunjangan_Kemahalan", "Uang_Lembur", "jamsostek", "pajak", "total_benefit", "take_home_pay"}

    ''' <summary>Runs sql with @tahun/@bulan and the other values given, into a new DataSet's one table.</summary>
    Private Shared Function ReportTable(ByVal sql As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal ParamArray values() As Object) As DataSet
        Dim result As New DataSet
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand(sql, connection)
            command.Parameters.AddWithValue("@tahun", tahun)
            command.Parameters.AddWithValue("@bulan", bulan)
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("@v" & i, If(values(i), ""))
            Next
            Using adapter As New NpgsqlDataAdapter(command)
                adapter.Fill(result, "datatable")
            End Using
        End Using
        Return result
    End Function

    ''' <summary>
    ''' The lines with jumlah_employee (the employees of the line's department paid that component);
    ''' criteria may name the employee as b. and the position as i.
    ''' </summary>
    <WebMethod()>
    Public Function RetrieveReportRekapComplete(ByRef dataset As DataSet, ByVal month As Integer, ByVal year As Integer, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = ReportTable("SELECT h.*, count(*) OVER (PARTITION BY h.department_id, h.component_id) AS jumlah_employee" &
                              " FROM hrdPayrollhistory_Select h JOIN master_employee b ON b.employee_id = h.employee_id" &
                              " LEFT JOIN master_position i ON i.position_id = b.position_id" &
                              " WHERE h.payroll_year = @tahun AND h.payroll_month = @bulan" &
                              If(String.IsNullOrWhiteSpace(criteria), "", " AND (" & criteria & ")") &
                              " ORDER BY h.department_name, h.employee_personalid, h.component_id", year, month)
        Return True
    End Function

    ''' <summary>Per employee of a department ("0" or empty: every department).</summary>
    <WebMethod()>
    Public Function RetrieveReportRekapGaji(ByRef dataset As DataSet, ByVal department_id As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = ReportTable("SELECT * FROM hrdPayrollRekap_Employee WHERE payroll_year = @tahun AND payroll_month = @bulan" &
                              " AND (@v0 IN ('', '0') OR department_id = @v0) ORDER BY department_name, unit_name, employee_personalid",
                              tahun, bulan, department_id)
        Return True
    End Function

    <WebMethod()>
    Public Function RetrieveReportRekapDept(ByRef dataset As DataSet, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = RekapBy("department", tahun, bulan)
        Return True
    End Function

    <WebMethod()>
    Public Function RetrieveReportRekapOffice(ByRef dataset As DataSet, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = RekapBy("office", tahun, bulan)
        Return True
    End Function

    <WebMethod()>
    Public Function RetrieveReportRekapOutlet(ByRef dataset As DataSet, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = RekapBy("unit", tahun, bulan)
        Return True
    End Function

    ''' <summary>The month's totals per department, office or unit (level), with jumlah the employees paid.</summary>
    Private Shared Function RekapBy(ByVal level As String, ByVal tahun As Integer, ByVal bulan As Integer) As DataSet
        Return ReportTable("SELECT " & level & "_name, " & String.Join(", ", From c In SlipRekapAmounts Select "sum(" & c & ") AS " & c) &
                           ", count(*) AS jumlah FROM hrdPayrollRekap_Employee WHERE payroll_year = @tahun AND payroll_month = @bulan" &
                           " GROUP BY " & level & "_id, " & level & "_name ORDER BY " & level & "_name", tahun, bulan)
    End Function
End Class
