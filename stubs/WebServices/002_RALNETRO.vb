' Stand-in server side of part 002_RALNETRO (uiMstEmployeeabsen, uiMstEmployeeinsentif): the employee
' header, the attendance and incentive month rows, and the payroll checks their saves ask.
Imports System.Web.Services
Imports Npgsql

Partial Public Class ws
    ''' <summary>The employee record, as table tbl_MstEmployee.</summary>
    Private Shared Function EmployeeHeader(ByVal employee_id As String) As DataSet
        Dim dataset As New DataSet
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand("SELECT * FROM master_employee WHERE employee_id = @id", connection)
            command.Parameters.AddWithValue("@id", If(employee_id, ""))
            Using adapter As New NpgsqlDataAdapter(command)
                adapter.Fill(dataset, "tbl_MstEmployee")
            End Using
        End Using
        Return dataset
    End Function

    ''' <summary>The month rows of table name whose column key holds id, as DataSet table tableName.</summary>
    Private Shared Function MonthRows(ByVal name As String, ByVal key As String, ByVal id As String, ByVal tableName As String) As DataSet
        Dim dataset As New DataSet
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand("SELECT * FROM " & name & " WHERE " & key & " = @id ORDER BY tahun, bulan::int", connection)
            command.Parameters.AddWithValue("@id", If(id, ""))
            Using adapter As New NpgsqlDataAdapter(command)
                adapter.Fill(dataset, tableName)
            End Using
        End Using
        Return dataset
    End Function

    <WebMethod()>
    Public Function uiMstAbsen_OpenRowHeader(ByRef dataset As DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = EmployeeHeader(Employee_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstinsentif_OpenRowHeader(ByRef dataset As DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = EmployeeHeader(Employee_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstAbsen_OpenRowDetil(ByRef dataset As DataSet, ByVal Employee_id As String) As Boolean
        dataset = MonthRows("master_absen", "employee_personalid", Employee_id, "tbl_MstAbsen")
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstinsentif_OpenRowDetil(ByRef dataset As DataSet, ByVal Employee_id As String) As Boolean
        dataset = MonthRows("master_insentif", "employee_id", Employee_id, "tbl_Insentif")
        Return True
    End Function

    ''' <summary>Applies the rows of table tbl_MstAbsen_Temp (keyed by employee, year, month).</summary>
    <WebMethod()>
    Public Function uiMstAbsen_Save(ByRef objdst As DataSet, ByVal Employee_personalid As String, ByVal username As String) As Boolean
        Dim table As DataTable = objdst.Tables("tbl_MstAbsen_Temp")
        If table Is Nothing Then Return True
        StampAudit(table, "absen", username)
        objdst = New DataSet
        objdst.Tables.Add(SaveTable(table, "master_absen", "employee_personalid", "tahun", "bulan"))
        Return True
    End Function

    ''' <summary>Applies the rows of table tbl_Insentif_Temp (keyed by employee, year, month).</summary>
    <WebMethod()>
    Public Function uiMstinsentif_Save(ByRef objdst As DataSet, ByVal Employee_id As String, ByVal username As String) As Boolean
        Dim table As DataTable = objdst.Tables("tbl_Insentif_Temp")
        If table Is Nothing Then Return True
        StampAudit(table, "insentif", username)
        objdst = New DataSet
        objdst.Tables.Add(SaveTable(table, "master_insentif", "employee_id", "tahun", "bulan"))
        Return True
    End Function

    ' Getpayroll (is the month posted) is 016's, on trn_payroll: one answer for every screen.

    ''' <summary>True when the employee (NIK) has payroll for the month.</summary>
    <WebMethod()>
    Public Function Getblth(ByVal tahun As String, ByVal bulan As String, ByVal employee_personalid As String) As Boolean
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand( _
            "SELECT EXISTS (SELECT 1 FROM payroll_posting WHERE tahun = @tahun AND bulan = @bulan AND employee_personalid = @nik)", connection)
            command.Parameters.AddWithValue("@tahun", If(tahun, ""))
            command.Parameters.AddWithValue("@bulan", If(bulan, ""))
            command.Parameters.AddWithValue("@nik", If(employee_personalid, ""))
            Return CBool(command.ExecuteScalar())
        End Using
    End Function
End Class
