' Stand-in server side of part 012_EMP01HR: the monthly shift roster (uiMstEmployeeShift) on
' master_employeeshift / master_employeeshiftdetil, and employee exits (uiMstEmployeeExit) on
' master_employeeexit / master_assetdetail.
Imports System.Web.Services
Imports Npgsql

Partial Public Class ws
    ''' <summary>The rows of sql (parameters @a, @b from a, b), as table name of a new DataSet.</summary>
    Private Shared Function RowsOf(ByVal sql As String, ByVal name As String, ByVal a As String, Optional ByVal b As String = Nothing) As DataSet
        Dim dataset As New DataSet
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand(sql, connection)
            command.Parameters.AddWithValue("@a", If(a, ""))
            command.Parameters.AddWithValue("@b", If(b, ""))
            Using adapter As New NpgsqlDataAdapter(command)
                adapter.Fill(dataset, name)
            End Using
        End Using
        Return dataset
    End Function

    Private Shared Sub Execute(ByVal sql As String, ByVal a As String, Optional ByVal b As String = Nothing, Optional ByVal c As String = Nothing, Optional ByVal d As String = Nothing)
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand(sql, connection)
            command.Parameters.AddWithValue("@a", If(a, ""))
            command.Parameters.AddWithValue("@b", If(b, ""))
            command.Parameters.AddWithValue("@c", If(c, ""))
            command.Parameters.AddWithValue("@d", If(d, ""))
            command.ExecuteNonQuery()
        End Using
    End Sub

    <WebMethod()>
    Public Function uiMstEmployeeShift_OpenRowHeader(ByRef dataset As DataSet, ByVal EmployeeShift_Year As String, ByVal EmployeeShift_month As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = RowsOf("SELECT * FROM master_employeeshift WHERE employeeshift_year = @a AND employeeshift_month = @b", "tbl_MstEmployeeshift_Temp", EmployeeShift_Year, EmployeeShift_month)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstEmployeeShift_OpenRowDetil(ByRef dataset As DataSet, ByVal EmployeeShift_Month As String, ByVal EmployeeShift_Year As String) As Boolean
        dataset = RowsOf("SELECT * FROM empMstEmployeeShiftDetil_Select WHERE employeeshift_month = @a AND employeeshift_year = @b", "tbl_MstEmployeeshiftDetil", EmployeeShift_Month, EmployeeShift_Year)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstEmployeeShift_OpenRowDetilTemp(ByRef dataset As DataSet, ByVal EmployeeShift_Month As String, ByVal EmployeeShift_Year As String) As Boolean
        dataset = RowsOf("SELECT * FROM empMstEmployeeShiftDetil_Select WHERE employeeshift_month = @a AND employeeshift_year = @b", "tbl_MstEmployeeshiftdetil_Temp", EmployeeShift_Month, EmployeeShift_Year)
        Return True
    End Function

    ''' <summary>
    ''' Applies the period header ("tbl_MstEmployeeshift_Temp") and its lines
    ''' ("tbl_MstEmployeeshiftDetil_Temp"); added lines get the period and a database id, and a
    ''' header moved to another period takes its lines along.
    ''' </summary>
    <WebMethod()>
    Public Function uiMstEmployeeShift_Save(ByRef objdst As DataSet, ByVal Employeeshift_Year As String, ByVal Employeeshift_Month As String, ByVal username As String) As Boolean
        Dim header As DataTable = objdst.Tables("tbl_MstEmployeeshift_Temp")
        If header IsNot Nothing Then
            For Each row As DataRow In header.Rows
                If row.RowState = DataRowState.Added Then row("employeeshift_createby") = username
                If row.RowState <> DataRowState.Deleted Then row("employeeshift_modifyby") = username
            Next
            SaveTable(header, "master_employeeshift", "employeeshift_year", "employeeshift_month")
        End If
        Dim lines As DataTable = objdst.Tables("tbl_MstEmployeeshiftDetil_Temp")
        If lines IsNot Nothing Then
            For Each row As DataRow In lines.Rows
                If row.RowState = DataRowState.Added Then
                    row("employeeshift_year") = Employeeshift_Year
                    row("employeeshift_month") = Employeeshift_Month
                    row("employeeshift_id") = DBNull.Value
                End If
            Next
            SaveTable(lines, "master_employeeshiftdetil", "employeeshift_id")
        End If
        If header IsNot Nothing Then
            For Each row As DataRow In header.Rows
                If row.RowState = DataRowState.Modified Then Execute("UPDATE master_employeeshiftdetil SET employeeshift_year = @c, employeeshift_month = @d WHERE employeeshift_year = @a AND employeeshift_month = @b", row("employeeshift_year", DataRowVersion.Original), row("employeeshift_month", DataRowVersion.Original), row("employeeshift_year"), row("employeeshift_month"))
            Next
        End If
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstEmployeeShift_DeleteRow(ByVal EmployeeShift_year As String, ByVal EmployeeShift_month As String) As Boolean
        Execute("DELETE FROM master_employeeshiftdetil WHERE employeeshift_year = @a AND employeeshift_month = @b; " & _
                "DELETE FROM master_employeeshift WHERE employeeshift_year = @a AND employeeshift_month = @b", EmployeeShift_year, EmployeeShift_month)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstEmployeeExit_OpenRowHeader(ByRef dataset As DataSet, ByVal employeeexit_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = RowsOf("SELECT * FROM empMstEmployeeExit_SelectWS WHERE employeeexit_id::text = @a", "tbl_MstEmployeeexit_Temp", employeeexit_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstEmployeeExit_OpenRowDetil(ByRef dataset As DataSet, ByVal employee_id As String) As Boolean
        dataset = RowsOf("SELECT * FROM empMstAssetdetail_Select WHERE employee_id = @a", "tbl_MstAssetdetail", employee_id)
        Return True
    End Function

    ''' <summary>
    ''' Applies the exit header ("tbl_MstEmployeeexit_Temp") and the asset rows ("tbl_MstAssetdetail_Temp");
    ''' added asset rows belong to Employee_id. Returns the saved header (with its new id).
    ''' </summary>
    <WebMethod()>
    Public Function uiMstEmployeeExit_Save(ByRef objdst As DataSet, ByVal Employee_id As String, ByVal username As String) As Boolean
        Dim result As New DataSet
        Dim header As DataTable = objdst.Tables("tbl_MstEmployeeexit_Temp")
        If header IsNot Nothing Then
            For Each row As DataRow In header.Rows
                If row.RowState = DataRowState.Added Then row("employeeexit_createby") = username
                If row.RowState <> DataRowState.Deleted Then row("employeeexit_modifyby") = username
            Next
            result.Tables.Add(SaveTable(header, "master_employeeexit", "employeeexit_id"))
        End If
        Dim assets As DataTable = objdst.Tables("tbl_MstAssetdetail_Temp")
        If assets IsNot Nothing Then
            For Each row As DataRow In assets.Rows
                If row.RowState = DataRowState.Added Then row("employee_id") = Employee_id
            Next
            SaveTable(assets, "master_assetdetail", "assetdetail_id")
        End If
        objdst = result
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstEmployeeExit_DeleteRow(ByVal EmployeeExit_id As String, ByVal Employee_id As String) As Boolean
        Execute("DELETE FROM master_assetdetail WHERE employee_id = @b; DELETE FROM master_employeeexit WHERE employeeexit_id::text = @a", EmployeeExit_id, Employee_id)
        Return True
    End Function
End Class
