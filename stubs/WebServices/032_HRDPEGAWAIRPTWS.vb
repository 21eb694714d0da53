' Stand-in server side of part 032_HRDPEGAWAIRPTWS (the wsPegawai employee reports): each method fills Tables(0)
' from view pegawai032_employee (an employee with its names) and the contract, transfer, exit and training tables.
Imports System.Web.Services
Imports Npgsql

Partial Public Class ws
    ''' <summary>Tables(0): the employees on the books in month/year (not deleted), narrowed by the client's criteria
    ''' on employee alias b and position alias i.</summary>
    <WebMethod()>
    Public Function RetrieveReportPegawaiComplete(ByRef dataset As DataSet, ByVal month As Integer, ByVal year As Integer, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = PegawaiFill("SELECT b.* FROM pegawai032_employee b LEFT JOIN master_position i ON i.position_id = b.position_id " & _
                              "WHERE NOT b.employee_deleted AND b.employee_entrydate < @to AND (b.employee_outdate IS NULL OR b.employee_outdate >= @from)" & _
                              PegawaiCriteria(criteria) & " ORDER BY b.employee_personalid", PegawaiMonth(year, month))
        Return True
    End Function

    ''' <summary>Tables(0): the contracts running in bulan/tahun of employee type detail typedetail_name (an id; "0" = all).</summary>
    <WebMethod()>
    Public Function RetrieveReportEmployeeContract(ByRef dataset As DataSet, ByVal typedetail_name As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = PegawaiFill("SELECT b.employee_name, b.employee_personalid, coalesce(b.employee_entrydate, c.employeecontract_startdate) AS employee_entrydate, " & _
                              "b.employee_dateofbirth, b.employee_gender, c.employeecontract_startdate, c.employeecontract_enddate, b.employee_outdate, " & _
                              "c.employeecontract_description, c.employeecontract_no, td.employeetypedetail_name, b.division_name, b.department_name, b.unit_name " & _
                              "FROM master_employeecontract c JOIN pegawai032_employee b ON b.employee_id = c.employee_id " & _
                              "LEFT JOIN master_employeetypedetail td ON td.employeetypedetail_id = c.employeetypedetail_id " & _
                              "WHERE c.employeecontract_startdate < @to AND c.employeecontract_enddate >= @from AND (@type = '0' OR c.employeetypedetail_id = @type) " & _
                              "ORDER BY b.employee_personalid, c.employeecontract_startdate", _
                              PegawaiMonth(tahun, bulan).Concat({New NpgsqlParameter("@type", If(typedetail_name, "0"))}).ToArray())
        Return True
    End Function

    ''' <summary>Tables(0): the transfers effective in Bulan/Tahun of the employee, to the department and unit given (ids; "0" = all).</summary>
    <WebMethod()>
    Public Function RetrieveReportEmployeeMutation(ByRef dataset As DataSet, ByVal employee_name As String, ByVal department_name As String, ByVal unit_name As String, ByVal Bulan As Integer, ByVal Tahun As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = PegawaiFill("SELECT b.employee_name, b.employee_personalid, m.position_name, m.employeemutation_date, m.employeemutation_effectivedate, " & _
                              "m.employeemutation_enddate, m.office_name, m.division_name, m.department_name, m.unit_name " & _
                              "FROM empMstEmployeemutation_Select m JOIN master_employee b ON b.employee_id = m.employee_id " & _
                              "WHERE coalesce(m.employeemutation_effectivedate, m.employeemutation_date) >= @from AND coalesce(m.employeemutation_effectivedate, m.employeemutation_date) < @to " & _
                              "AND (@employee = '0' OR m.employee_id = @employee) AND (@department = '0' OR m.department_id = @department) AND (@unit = '0' OR m.unit_id = @unit) " & _
                              "ORDER BY b.employee_personalid, m.employeemutation_id", _
                              PegawaiMonth(Tahun, Bulan).Concat({New NpgsqlParameter("@employee", If(employee_name, "0")), _
                                New NpgsqlParameter("@department", If(department_name, "0")), New NpgsqlParameter("@unit", If(unit_name, "0"))}).ToArray())
        Return True
    End Function

    ''' <summary>Tables(0): division, male, female: the employees (not deleted) of each division who entered between the
    ''' two dates; a date that is no date, or Date.MinValue as the client sends it (CStr gives its time alone), sets no bound.</summary>
    <WebMethod()>
    Public Function RetrieveReportGenderByDept(ByRef dataset As DataSet, ByVal date_from As String, ByVal date_to As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        Dim bounds As New List(Of NpgsqlParameter)
        Dim condition As String = ""
        Dim d As Date
        Const timeOnly As Globalization.DateTimeStyles = Globalization.DateTimeStyles.NoCurrentDateDefault
        If Date.TryParse(date_from, Nothing, timeOnly, d) AndAlso d > Date.MinValue Then condition &= " AND employee_entrydate >= @from" : bounds.Add(New NpgsqlParameter("@from", d))
        If Date.TryParse(date_to, Nothing, timeOnly, d) AndAlso d > Date.MinValue Then condition &= " AND employee_entrydate <= @to" : bounds.Add(New NpgsqlParameter("@to", d))
        dataset = PegawaiFill("SELECT division_name AS division, count(*) FILTER (WHERE employee_gender = 'Male')::int AS male, " & _
                              "count(*) FILTER (WHERE employee_gender = 'Female')::int AS female FROM pegawai032_employee " & _
                              "WHERE NOT employee_deleted" & condition & " GROUP BY division_name ORDER BY division_name", bounds.ToArray())
        Return True
    End Function

    ''' <summary>Tables(0): every employee.</summary>
    <WebMethod()>
    Public Function RetrieveReportPegawai(ByRef dataset As DataSet, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = PegawaiFill("SELECT * FROM pegawai032_employee ORDER BY employee_personalid")
        Return True
    End Function

    ''' <summary>Tables(0): the employees who entered in bulan's month of year tahun.</summary>
    <WebMethod()>
    Public Function RetrieveReportPegawaiMasuk(ByRef dataset As DataSet, ByVal tahun As Integer, ByVal bulan As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = PegawaiFill("SELECT * FROM pegawai032_employee WHERE employee_entrydate >= @from AND employee_entrydate < @to ORDER BY employee_entrydate, employee_personalid", _
                              PegawaiMonth(tahun, bulan.Month))
        Return True
    End Function

    ''' <summary>Tables(0): the exits in bulan's month of year tahun, with the employee.</summary>
    <WebMethod()>
    Public Function RetrieveReportPegawaiOut(ByRef dataset As DataSet, ByVal tahun As Integer, ByVal bulan As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = PegawaiFill("SELECT b.*, x.employeeexit_outdate, x.employeeexit_reason FROM master_employeeexit x JOIN pegawai032_employee b ON b.employee_id = x.employee_id " & _
                              "WHERE x.employeeexit_outdate >= @from AND x.employeeexit_outdate < @to ORDER BY x.employeeexit_outdate, b.employee_personalid", _
                              PegawaiMonth(tahun, bulan.Month))
        Return True
    End Function

    ''' <summary>Tables(0): the trainings starting in bulan's month of year tahun, with the employee.</summary>
    <WebMethod()>
    Public Function RetrieveReportTraining(ByRef dataset As DataSet, ByVal tahun As Integer, ByVal bulan As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = PegawaiFill("SELECT b.employee_personalid, b.employee_name, b.division_name, b.department_name, b.position_name, t.* " & _
                              "FROM master_employeetraining t JOIN pegawai032_employee b ON b.employee_id = t.employee_id " & _
                              "WHERE t.employeetraining_startdate >= @from AND t.employeetraining_startdate < @to ORDER BY t.employeetraining_startdate, b.employee_personalid", _
                              PegawaiMonth(tahun, bulan.Month))
        Return True
    End Function

    ''' <summary>Tables(0): the deleted employees, narrowed by the client's criteria on alias b (or bare column names).</summary>
    <WebMethod()>
    Public Function RetrieveReportPegawaideleted(ByRef dataset As DataSet, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = PegawaiFill("SELECT * FROM pegawai032_employee b WHERE b.employee_deleted" & PegawaiCriteria(criteria) & " ORDER BY b.employee_personalid")
        Return True
    End Function

    ''' <summary>The client's criteria SQL, kept as given, ANDed on (nothing when empty).</summary>
    Private Shared Function PegawaiCriteria(ByVal criteria As String) As String
        Return If(String.IsNullOrWhiteSpace(criteria), "", " AND (" & criteria & ")")
    End Function

    ''' <summary>@from and @to: the first day of month/year and of the month after.</summary>
    Private Shared Function PegawaiMonth(ByVal year As Integer, ByVal month As Integer) As NpgsqlParameter()
        Dim first As New Date(year, month, 1)
        Return {New NpgsqlParameter("@from", first), New NpgsqlParameter("@to", first.AddMonths(1))}
    End Function

    Private Shared Function PegawaiFill(ByVal sql As String, ByVal ParamArray parameters() As NpgsqlParameter) As DataSet
        Dim result As New DataSet
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand(sql, connection)
            command.Parameters.AddRange(parameters)
            Using adapter As New NpgsqlDataAdapter(command)
                adapter.Fill(result, "datatable")
            End Using
        End Using
        Return result
    End Function
End Class
