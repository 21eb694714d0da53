' Stand-in server side of part 027_EMPMUTASI (uiMstEmpUpdate, employee transfers and contracts):
' its web methods on master_employee, master_employeemutation and master_employeecontract.
Imports System.IO
Imports System.Web
Imports System.Web.Services
Imports Npgsql

Partial Public Class ws
    ''' <summary>The rows of view for one employee, as table name of a new DataSet.</summary>
    Private Shared Function MutasiRows(ByVal view As String, ByVal name As String, ByVal employee_id As String) As DataSet
        Dim dataset As New DataSet
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand("SELECT * FROM " & view & " WHERE employee_id = @id", connection)
            command.Parameters.AddWithValue("@id", If(employee_id, ""))
            Using adapter As New NpgsqlDataAdapter(command)
                adapter.Fill(dataset, name)
            End Using
        End Using
        Return dataset
    End Function

    ' uiMstEmployee_OpenRowHeader is 021's (the same screen's method).

    <WebMethod()>
    Public Function uiMstEmployee_OpenRowMutation(ByRef dataset As DataSet, ByVal employee_id As String) As Boolean
        dataset = MutasiRows("empMstEmployeemutation_Select", "tbl_MstEmployeemutation", employee_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstEmployee_OpenRowContract(ByRef dataset As DataSet, ByVal employee_id As String) As Boolean
        dataset = MutasiRows("empMstEmployeecontract_Select", "tbl_MstEmployeeContract", employee_id)
        Return True
    End Function

    ' uiMstEmployee_Save is 021's (it saves 027's transfer and contract tables too).

    <WebMethod()>
    Public Function uiMstEmployee_DeleteRow(ByVal Employee_id As String) As Boolean
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand("DELETE FROM master_employee WHERE employee_id = @id", connection)
            command.Parameters.AddWithValue("@id", If(Employee_id, ""))
            Return command.ExecuteNonQuery() > 0
        End Using
    End Function

    ''' <summary>
    ''' Stores the employee's photo as TransientStorage/(employee_id)(extension) in the service's
    ''' folder, where the screens load it from (SptServer), and records that name as employee_photo.
    ''' </summary>
    <WebMethod()>
    Public Function UploadFile(ByVal f() As Byte, ByVal fileName As String, ByVal employee_id As String) As String
        Dim name As String = employee_id.Trim() & Path.GetExtension(fileName)
        Dim folder As String = Path.Combine(HttpRuntime.AppDomainAppPath, "TransientStorage")
        Directory.CreateDirectory(folder)
        File.WriteAllBytes(Path.Combine(folder, name), f)
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand("UPDATE master_employee SET employee_photo = @photo WHERE employee_id = @id", connection)
            command.Parameters.AddWithValue("@photo", name)
            command.Parameters.AddWithValue("@id", employee_id)
            If command.ExecuteNonQuery() = 0 Then Return "employee " & employee_id & " not found"
        End Using
        Return "OK, " & f.Length & " bytes saved as " & name
    End Function
End Class
