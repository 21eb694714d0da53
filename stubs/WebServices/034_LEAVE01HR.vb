' Stand-in server side of parts 030_HRDLEAVERPTWS and 034_LEAVE01HR (the wsCuti proxy): leave years
' and entitlements, leave requests with their days and approvals, and the leave reports.
Imports System.Web.Services
Imports Npgsql

Partial Public Class ws
    ''' <summary>Fills a new table called name from sql, its values given as @p0, @p1 ...</summary>
    Private Shared Function LeaveFill(ByVal name As String, ByVal sql As String, ParamArray args() As Object) As DataTable
        Dim table As New DataTable(name)
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand(sql, connection)
            For i As Integer = 0 To args.Length - 1
                command.Parameters.AddWithValue("@p" & i, args(i))
            Next
            Using adapter As New NpgsqlDataAdapter(command)
                adapter.Fill(table)
            End Using
        End Using
        Return table
    End Function

    Private Shared Function LeaveDataSet(ByVal table As DataTable) As DataSet
        Dim result As New DataSet
        result.Tables.Add(table)
        Return result
    End Function

    Private Shared Function LeaveExecute(ByVal sql As String, ParamArray args() As Object) As Integer
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand(sql, connection)
            For i As Integer = 0 To args.Length - 1
                command.Parameters.AddWithValue("@p" & i, args(i))
            Next
            Return command.ExecuteNonQuery()
        End Using
    End Function

    ' ---- 030: reports. The criteria names the employee as b (given SQL, kept as it is).
    Private Const LeaveReportEmployee As String = "FROM RptPegawaiCuti_Employee b "

    <WebMethod()>
    Public Function RetrieveRptPegawaiCuti(ByRef dataset As DataSet, ByVal year As Integer, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = LeaveDataSet(LeaveFill("datatable", "SELECT b.*, coalesce(y.y_total, 0) AS total_leave, coalesce(y.y_pakai, 0) AS cuti_pakai, " & _
            "coalesce(y.y_sisa, 0) AS sisa_cuti " & LeaveReportEmployee & _
            "LEFT JOIN (SELECT s.employee_id AS y_employee, s.total_leave AS y_total, s.cuti_pakai AS y_pakai, s.sisa_cuti AS y_sisa " & _
            "FROM MstEmployeeleaveyear_Select s JOIN master_employeeleave m ON m.leave_id::varchar = s.leave_id WHERE m.leave_year = @p0) y " & _
            "ON y.y_employee = b.employee_id" & If(String.IsNullOrWhiteSpace(criteria), "", " WHERE " & criteria) & " ORDER BY b.employee_id", CStr(year)))
        Return True
    End Function

    <WebMethod()>
    Public Function RetrieveRptPegawaiCutidetil(ByRef dataset As DataSet, ByVal year As Integer, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = LeaveDataSet(LeaveFill("datatable", "SELECT b.*, m.leave_year, c.cuti_name, y.total_leave AS leave_total, " & _
            "coalesce(t.cuti_pakai, 0) AS cuti_pakai, y.total_leave - coalesce(t.cuti_pakai, 0) AS sisa_cuti " & LeaveReportEmployee & _
            "JOIN master_employeeleaveyear y ON y.employee_id = b.employee_id JOIN master_employeeleave m ON m.leave_id = y.leave_id AND m.leave_year = @p0 " & _
            "CROSS JOIN master_cuti c LEFT JOIN leave_taken t ON t.employee_id = b.employee_id AND t.leave_id = y.leave_id AND t.cuti_id = c.cuti_id " & _
            "WHERE (t.cuti_id IS NOT NULL OR c.cuti_id = '10000')" & If(String.IsNullOrWhiteSpace(criteria), "", " AND " & criteria) & _
            " ORDER BY b.employee_id, c.cuti_id", CStr(year)))
        Return True
    End Function

    ' ---- 034 uiMstleave: leave years and entitlements.
    <WebMethod()>
    Public Function uiMstleave_OpenRowHeader(ByRef dataset As DataSet, ByVal leave_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = LeaveDataSet(LeaveFill("tbl_MstEmployeeleave_Temp", "SELECT * FROM gcMstleave_SelectWS WHERE leave_id = @p0", leave_id))
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstleave_OpenRowDetil(ByRef dataset As DataSet, ByVal leave_id As String) As Boolean
        dataset = LeaveDataSet(LeaveFill("tbl_MstEmployeeleaveyear", "SELECT * FROM MstEmployeeleaveyear_Select WHERE leave_id = @p0 ORDER BY employee_id", leave_id))
        Return True
    End Function

    ''' <summary>Gives every employee without an entitlement in the leave year one of 12 days, expiring at the year's end.</summary>
    <WebMethod()>
    Public Function uiMstcuti_GetcutiNew(ByRef dataset As DataSet, ByVal year As String, ByVal leave_id As String) As Boolean
        LeaveExecute("INSERT INTO master_employeeleaveyear (leave_id, employee_id, total_leave, expired_date, isclosed) " & _
            "SELECT @p0::int, employee_id, 12, make_date(@p1::int, 12, 31), 0 FROM master_employee WHERE NOT coalesce(employee_deleted, false) " & _
            "ON CONFLICT DO NOTHING", leave_id, year)
        Return uiMstleave_OpenRowDetil(dataset, leave_id)
    End Function

    <WebMethod()>
    Public Function uiMstleave_Save(ByRef objdst As DataSet, ByVal leave_id As String, ByVal username As String) As Boolean
        Dim header As DataTable = objdst.Tables("tbl_MstEmployeeleave_Temp")
        Dim detail As DataTable = objdst.Tables("tbl_MstEmployeeleaveyear_Temp")
        Dim id As String = leave_id
        If header IsNot Nothing Then
            StampAudit(header, "leave", username)
            Dim saved As DataTable = SaveTable(header, "master_employeeleave", "leave_id")
            If saved.Rows.Count > 0 Then id = CStr(saved.Rows(0)("leave_id"))
        End If
        If detail IsNot Nothing Then
            For Each row As DataRow In detail.Rows
                If row.RowState = DataRowState.Added Then row("leave_id") = id
            Next
            SaveTable(detail, "master_employeeleaveyear", "leave_id", "employee_id")
        End If
        objdst = LeaveDataSet(LeaveFill("tbl_MstEmployeeleave_Temp", "SELECT * FROM gcMstleave_SelectWS WHERE leave_id = @p0", id))
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstleave_DeleteRow(ByVal leave_id As String) As Boolean
        LeaveExecute("DELETE FROM master_employeeleaveyear WHERE leave_id = @p0::int", leave_id)
        Return LeaveExecute("DELETE FROM master_employeeleave WHERE leave_id = @p0::int", leave_id) > 0
    End Function

    ' ---- 034 uiTrnleave: leave requests.
    <WebMethod()>
    Public Function uiTrnleave_OpenRowHeader(ByRef dataset As DataSet, ByVal employee_leaveid As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = LeaveDataSet(LeaveFill("tbl_leave_Temp", "SELECT * FROM leave_SelectWS WHERE employee_leaveid = @p0::int", employee_leaveid))
        Return True
    End Function

    <WebMethod()>
    Public Function uiTrnLeavedetail_OpenRowdetail(ByRef dataset As DataSet, ByVal channel_id As String, ByVal employee_leaveid As String) As Boolean
        dataset = LeaveDataSet(LeaveFill("tbl_Leavedetil", "SELECT * FROM transaction_leavedetil WHERE employee_leaveid = @p0::int ORDER BY leavedetil_line", employee_leaveid))
        Return True
    End Function

    <WebMethod()>
    Public Function uiTrnleave_OpenRowapproval(ByRef dataset As DataSet, ByVal channel_id As String, ByVal employee_leaveid As String) As Boolean
        dataset = LeaveDataSet(LeaveFill("tbl_Trnleaveapproval", "SELECT * FROM Transaction_leaveApproval WHERE employee_leaveid = @p0::int ORDER BY Leaveapproval_line", employee_leaveid))
        Return True
    End Function

    ''' <summary>True when the employee's entitlement of the leave year (tahun: its leave_id) is closed or missing.</summary>
    <WebMethod()>
    Public Function Getleaveexpired(ByVal tahun As String, ByVal id As String) As Boolean
        Dim open As DataTable = LeaveFill("t", "SELECT 1 FROM master_employeeleaveyear y JOIN master_employeeleave m ON m.leave_id = y.leave_id " & _
            "WHERE y.leave_id::varchar = @p0 AND y.employee_id = @p1 AND y.isclosed = 0 AND NOT m.isclosed", If(tahun, ""), If(id, ""))
        Return open.Rows.Count = 0
    End Function

    ''' <summary>Saves the header, then its days and approvals under the header's id; sends back the saved header.</summary>
    <WebMethod()>
    Public Function uiTrnleave_Save(ByRef objdst As DataSet, ByVal employee_leaveid As String, ByVal username As String) As Boolean
        Dim id As String = employee_leaveid
        Dim header As DataTable = objdst.Tables("tbl_leave_Temp")
        If header IsNot Nothing Then
            StampAudit(header, "leave", username)
            Dim saved As DataTable = SaveTable(header, "transaction_leave", "employee_leaveid")
            If saved.Rows.Count > 0 Then id = CStr(saved.Rows(0)("employee_leaveid"))
        End If
        For Each name As String In {"tbl_Leavedetil", "tbl_LeaveApproval_Temp"}
            Dim rows As DataTable = objdst.Tables(name)
            If rows Is Nothing Then Continue For
            For Each row As DataRow In rows.Rows
                If row.RowState = DataRowState.Added Then row("employee_leaveid") = id
            Next
            If name = "tbl_Leavedetil" Then
                StampAudit(rows, "leavedetil", username)
                SaveTable(rows, "transaction_leavedetil", "employee_leaveid", "leavedetil_line")
            Else
                SaveTable(rows, "Transaction_leaveApproval", "employee_leaveid", "Leaveapproval_line")
            End If
        Next
        objdst = LeaveDataSet(LeaveFill("tbl_leave_Temp", "SELECT * FROM leave_SelectWS WHERE employee_leaveid = @p0::int", id))
        Return True
    End Function

    <WebMethod()>
    Public Function uiTrnleave_DeleteRow(ByVal employee_leaveid As String) As Boolean
        LeaveExecute("DELETE FROM transaction_leavedetil WHERE employee_leaveid = @p0::int", employee_leaveid)
        LeaveExecute("DELETE FROM Transaction_leaveApproval WHERE employee_leaveid = @p0::int", employee_leaveid)
        Return LeaveExecute("DELETE FROM transaction_leave WHERE employee_leaveid = @p0::int", employee_leaveid) > 0
    End Function

    ''' <summary>Commits the user's approval step and marks the request approved (isposted) or not.</summary>
    <WebMethod()>
    Public Function uiTrnleave_Approval(ByVal employee_leaveid As String, ByVal username As String, ByVal isposted As Boolean) As Boolean
        LeaveExecute("UPDATE Transaction_leaveApproval SET Leaveapproval_iscommited = @p2, Leaveapproval_date = now() " & _
            "WHERE employee_leaveid = @p0::int AND Leaveapproval_username = @p1", employee_leaveid, username, isposted)
        Return LeaveExecute("UPDATE transaction_leave SET leave_isapproval = @p1, leave_modifyby = @p2, leave_modifydate = now() " & _
            "WHERE employee_leaveid = @p0::int", employee_leaveid, isposted, username) > 0
    End Function
End Class
