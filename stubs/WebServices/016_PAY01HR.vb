' Stand-in server side of parts 016_PAY01HR (payroll periods, posting, unposting, closing) and
' 037_PAY01HRALL (posting a whole month): their web methods on trn_payroll (a period's line per
' department), trn_payrollposting (an employee's posted amounts) and trn_payrollclosing.
Imports System.Web.Services
Imports Npgsql

Partial Public Class ws
    ''' <summary>Runs one statement with the values as @p0, @p1, ...; returns its first value.</summary>
    Private Shared Function PayrollScalar(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand(sql, connection)
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("@p" & i, If(values(i), DBNull.Value))
            Next
            Return command.ExecuteScalar()
        End Using
    End Function

    Private Shared Function PayrollTable(ByVal name As String, ByVal sql As String, ByVal ParamArray values() As Object) As DataSet
        Dim dataset As New DataSet
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand(sql, connection)
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("@p" & i, If(values(i), DBNull.Value))
            Next
            Using adapter As New NpgsqlDataAdapter(command)
                adapter.Fill(dataset, name)
            End Using
        End Using
        Return dataset
    End Function

    <WebMethod()>
    Public Function uiTrnPayroll_OpenRowHeader(ByRef dataset As DataSet, ByVal Payroll_Year As String, ByVal Payroll_Month As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = PayrollTable("tbl_TrnPayroll_Temp", "SELECT payroll_year, payroll_month FROM TrnPayroll_SelectWS WHERE payroll_year = @p0 AND payroll_month = @p1", Payroll_Year, Payroll_Month)
        Return True
    End Function

    <WebMethod()>
    Public Function uiTrnPayroll_OpenRowDetil(ByRef dataset As DataSet, ByVal Payroll_Year As String, ByVal Payroll_Month As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = PayrollTable("tbl_TrnPayrollDetil", "SELECT * FROM TrnPayrollDetil_Select WHERE payroll_year = @p0 AND payroll_month = @p1", Payroll_Year, Payroll_Month)
        Return True
    End Function

    ''' <summary>Applies the changed department lines of table "tbl_TrnPayrolldetil_Temp" to the period.</summary>
    <WebMethod()>
    Public Function uiTrnPayroll_Save(ByRef objdst As DataSet, ByVal payroll_Year As String, ByVal payroll_month As String, ByVal username As String) As Boolean
        Dim table As DataTable = objdst.Tables("tbl_TrnPayrolldetil_Temp")
        If table Is Nothing Then Return True
        For Each row As DataRow In table.Rows
            If row.RowState = DataRowState.Added Then
                row("payroll_year") = payroll_Year
                row("payroll_month") = payroll_month
                row("payroll_createby") = username
                row("payroll_createdate") = Now
            ElseIf row.RowState = DataRowState.Modified Then
                row("payroll_modifyby") = username
                row("payroll_modifydate") = Now
            End If
        Next
        Dim saved As DataTable = SaveTable(table, "trn_payroll", "payroll_id")
        objdst = New DataSet
        objdst.Tables.Add(saved)
        Return True
    End Function

    <WebMethod()>
    Public Function uiTrnPayroll_DeleteRow(ByVal payroll_month As String, ByVal payroll_year As String) As Boolean
        Return CLng(PayrollScalar("WITH d AS (DELETE FROM trn_payroll WHERE payroll_month = @p0 AND payroll_year = @p1 RETURNING 1) SELECT count(*) FROM d", payroll_month, payroll_year)) > 0
    End Function

    ''' <summary>Closes the month.</summary>
    <WebMethod()>
    Public Function uiTrnPayroll_Closing(ByVal payroll_month As String, ByVal payroll_year As String, ByVal department_id As String, ByVal Posting As String) As Boolean
        PayrollScalar("INSERT INTO trn_payrollclosing VALUES (@p1, @p0, true) ON CONFLICT (payrollclosing_year, payrollclosing_month) DO UPDATE SET payrollclosing_isclosed = true", payroll_month, payroll_year)
        Return True
    End Function

    ''' <summary>Marks the department's line posted, or with Posting "0" unposts it and drops its employees' posted amounts.</summary>
    <WebMethod()>
    Public Function uiTrnPayroll_Posting(ByVal payroll_month As String, ByVal payroll_year As String, ByVal department_id As String, ByVal Posting As String) As Boolean
        If Posting = "0" Then
            PayrollScalar("DELETE FROM trn_payrollposting WHERE payroll_month = @p0 AND payroll_year = @p1 AND department_id = @p2", payroll_month, payroll_year, department_id)
        End If
        PayrollScalar("UPDATE trn_payroll SET isposted = @p3 WHERE payroll_month = @p0 AND payroll_year = @p1 AND department_id = @p2", payroll_month, payroll_year, department_id, Posting <> "0")
        Return True
    End Function

    ''' <summary>The department's employees to post, as table "tbl_payrollposting".</summary>
    <WebMethod()>
    Public Function uiTrn03Payroll_Posting(ByRef ds As DataSet, ByVal payroll_month As String, ByVal payroll_year As String, ByVal department_id As String) As Boolean
        ds = PayrollTable("tbl_payrollposting", "SELECT employee_id, employee_name FROM master_employee WHERE department_id = @p0 AND NOT coalesce(employee_deleted, false) ORDER BY employee_id", department_id)
        Return True
    End Function

    ''' <summary>All employees to post, as table "tbl_payrollposting".</summary>
    <WebMethod()>
    Public Function uiTrn03Payroll_PostingAll(ByRef ds As DataSet, ByVal payroll_month As String, ByVal payroll_year As String) As Boolean
        ds = PayrollTable("tbl_payrollposting", "SELECT employee_id, employee_name FROM master_employee WHERE NOT coalesce(employee_deleted, false) ORDER BY employee_id")
        Return True
    End Function

    ''' <summary>Stores the employee's salary amounts as posted for the period (replacing earlier ones).</summary>
    <WebMethod()>
    Public Function uiTrnPayroll_PostingInsert(ByVal payroll_month As String, ByVal payroll_year As String, ByVal employee_id As String) As Boolean
        PayrollScalar("DELETE FROM trn_payrollposting WHERE payroll_month = @p0 AND payroll_year = @p1 AND employee_id = @p2", payroll_month, payroll_year, employee_id)
        PayrollScalar("INSERT INTO trn_payrollposting SELECT @p1, @p0, e.employee_id, e.department_id, s.component_id, sum(s.employeesalary_amount) " & _
            "FROM master_employee e JOIN master_employeesalary s ON s.employee_id = e.employee_id WHERE e.employee_id = @p2 " & _
            "GROUP BY e.employee_id, e.department_id, s.component_id", payroll_month, payroll_year, employee_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiTrnPayroll_PostingResult(ByVal payroll_month As String, ByVal payroll_year As String, ByVal department_id As String) As Boolean
        Return uiTrnPayroll_Posting(payroll_month, payroll_year, department_id, "1")
    End Function

    ''' <summary>1 when amounts are posted for the period, else 0.</summary>
    <WebMethod()>
    Public Function Getposting(ByVal tahun As String, ByVal bulan As String) As Integer
        Return If(CBool(PayrollScalar("SELECT EXISTS (SELECT 1 FROM trn_payrollposting WHERE payroll_year = @p0 AND payroll_month = @p1)", tahun, bulan)), 1, 0)
    End Function

    ''' <summary>1 when a line of the period (of the department, when given) is posted, else 0.</summary>
    <WebMethod()>
    Public Function Getpayroll(ByVal tahun As String, ByVal bulan As String, ByVal department_id As String) As Integer
        Return If(CBool(PayrollScalar("SELECT EXISTS (SELECT 1 FROM trn_payroll WHERE payroll_year = @p0 AND payroll_month = @p1 AND isposted AND (coalesce(@p2, '') = '' OR department_id = @p2))", tahun, bulan, department_id)), 1, 0)
    End Function

    ''' <summary>0 when the month is closed, else 1.</summary>
    <WebMethod()>
    Public Function Getclosing(ByVal tahun As String, ByVal bulan As String) As Integer
        Return If(CBool(PayrollScalar("SELECT EXISTS (SELECT 1 FROM trn_payrollclosing WHERE payrollclosing_year = @p0 AND payrollclosing_month = @p1 AND payrollclosing_isclosed)", tahun, bulan)), 0, 1)
    End Function
End Class
