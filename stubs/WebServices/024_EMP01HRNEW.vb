' Stand-in server side of part 024_EMP01HRNEW (uiMstEmployeeSalaryNew, employee salary and bank
' accounts): its web methods on master_employee, master_employeesalary and master_employeerekening.
Imports System.Web.Services
Imports Npgsql

Partial Public Class ws
    ''' <summary>The rows of view for one employee, as table name of a new DataSet.</summary>
    Private Shared Function EmployeeRows(ByVal view As String, ByVal name As String, ByVal employee_id As String) As DataSet
        Dim dataset As New DataSet
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand("SELECT * FROM " & view & " WHERE employee_id = @id", connection)
            command.Parameters.AddWithValue("@id", If(employee_id, ""))
            Using adapter As New NpgsqlDataAdapter(command)
                adapter.Fill(dataset, name)
            End Using
        End Using
        Return dataset
    End Function

    <WebMethod()>
    Public Function uiMstEmployeeSalary_OpenRowHeader(ByRef dataset As DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = EmployeeRows("empMstEmployee_Selectnew", "tbl_MstEmployee", Employee_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstEmployeeSalary_OpenRowDetil(ByRef dataset As DataSet, ByVal Employee_id As String) As Boolean
        dataset = EmployeeRows("empMstEmployeesalary_Select", "tbl_MstEmployeesalary", Employee_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstEmployeeSalary_OpenRowRekening(ByRef dataset As DataSet, ByVal Employee_id As String) As Boolean
        dataset = EmployeeRows("empMstEmployeerekening_Select", "tbl_MstEmployeerekening", Employee_id)
        Return True
    End Function

    ''' <summary>
    ''' Applies the salary rows ("tbl_MstEmployeeSalary_Temp") and account rows
    ''' ("tbl_MstEmployeerekening_Temp") by their RowState; added rows belong to Employee_id.
    ''' </summary>
    <WebMethod()>
    Public Function uiMstEmployeeSalary_Save(ByRef objdst As DataSet, ByVal Employee_id As String, ByVal username As String) As Boolean
        For Each name As String In {"tbl_MstEmployeeSalary_Temp", "tbl_MstEmployeerekening_Temp"}
            Dim table As DataTable = objdst.Tables(name)
            If table Is Nothing Then Continue For
            For Each row As DataRow In table.Rows
                If row.RowState = DataRowState.Added Then row("employee_id") = Employee_id
            Next
            ' The screen's tables hold no audit columns: StampAudit fills these, SaveTable stores those the table has.
            Dim prefix As String = If(name = "tbl_MstEmployeeSalary_Temp", "employeesalary", "employeerekening")
            table.Columns.Add(prefix & "_createby", GetType(String)) : table.Columns.Add(prefix & "_createdate", GetType(Date))
            table.Columns.Add(prefix & "_modifyby", GetType(String)) : table.Columns.Add(prefix & "_modifydate", GetType(Date))
            StampAudit(table, prefix, username)
            If name = "tbl_MstEmployeeSalary_Temp" Then
                SaveTable(table, "master_employeesalary", "employeesalary_id")
            Else
                SaveTable(table, "master_employeerekening", "employeerekening_id")
            End If
        Next
        Return True
    End Function
End Class
