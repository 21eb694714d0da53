' Stand-in server side of part 033_HRDSALRPT (uiRptRekapGajiAll, uiRptRekapGajiDiv, salary recaps):
' the month's pay rows of table payroll_recap (view payroll_recap_select).
Imports System.Web.Services
Imports Npgsql

Partial Public Class ws
    Private Const RekapColumns As String = "employee_personalid, employee_name, employeerekening_no, division_name, department_name, unit_name, position_name, employee_entrydate, "
    Private Const RekapAmounts As String = "uml AS ""UML"", tunj_jabatan AS ""Tunj_Jabatan"", tunjangan_kemahalan AS ""Tunjangan_Kemahalan"", fixed_over_time AS ""Fixed_Over_Time"", " & _
        "lain_lain_penambah AS ""Lain_lain_penambah"", kerajinan AS ""Kerajinan"", iuran_koperasi, koperasi_wajib, pinjaman, potongan_lain, jamsostek, take_home_pay, pkp, pajak"

    ''' <summary>Tables(0): one row per employee paid in tahun/bulan, of department_id and unit_id ("0" = all).</summary>
    <WebMethod()>
    Public Function RetrieveReportRekapAll(ByRef dataset As DataSet, ByVal department_id As String, ByVal unit_id As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = Rekap(RekapColumns & "gaji_pokok AS ""Gaji_Pokok"", uang_lembur AS ""Uang_Lembur"", uang_makan AS ""Uang_makan"", uang_transport AS ""Uang_Transport"", " & RekapAmounts, _
                        "(@department = '0' OR department_id = @department) AND (@unit = '0' OR unit_id = @unit)", tahun, bulan, _
                        New NpgsqlParameter("@department", If(department_id, "0")), New NpgsqlParameter("@unit", If(unit_id, "0")))
        Return True
    End Function

    ''' <summary>Tables(0): one row per employee of division_id ("0" = all) paid in tahun/bulan.</summary>
    <WebMethod()>
    Public Function RetrieveReportRekapDiv(ByRef dataset As DataSet, ByVal division_id As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = Rekap(RekapColumns & "employee_outdate, gaji_pokok AS upah, uang_lembur AS ""Uang_Lembur"", pot_kehadiran AS ""Pot_kehadiran"", insentif, salary_bruto, " & _
                        "bpjs AS ""BPJS"", bpjs_pensiun_kryw AS ""BPJS_Pensiun_kryw"", bpjs_pensiun_prsh AS ""BPJS_Pensiun_Prsh"", jkk, jkm, jht, premi_rapel, rapel_upah, biaya_jabatan, hdr, jmljamlembur, " & RekapAmounts, _
                        "(@division = '0' OR division_id = @division)", tahun, bulan, New NpgsqlParameter("@division", If(division_id, "0")))
        Return True
    End Function

    Private Shared Function Rekap(ByVal columns As String, ByVal condition As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal ParamArray filters() As NpgsqlParameter) As DataSet
        Dim result As New DataSet
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand("SELECT " & columns & " FROM payroll_recap_select WHERE payroll_year = @year AND payroll_month = @month AND " & condition & " ORDER BY employee_personalid", connection)
            command.Parameters.AddWithValue("@year", tahun)
            command.Parameters.AddWithValue("@month", bulan)
            command.Parameters.AddRange(filters)
            Using adapter As New NpgsqlDataAdapter(command)
                adapter.Fill(result, "datatable")
            End Using
        End Using
        Return result
    End Function
End Class
