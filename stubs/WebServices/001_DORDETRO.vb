' Stand-in server side of part 001_DORDETRO (attendance and overtime by finger id, uploads): its
' web methods on transaction_absence, transaction_absenceovertime and absensi_pos.
Imports System.Globalization
Imports System.Web.Services
Imports Npgsql

Partial Public Class ws
    <WebMethod()>
    Public Function uiTrnAbsence_OpenRowHeader(ByRef dataset As DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = New DataSet
        dataset.Tables.Add(DorEmployee(employee_id))
        Return True
    End Function

    <WebMethod()>
    Public Function uiTrnOvertime_OpenRowHeader(ByRef dataset As DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = New DataSet
        dataset.Tables.Add(DorEmployee(employee_id))
        Return True
    End Function

    <WebMethod()>
    Public Function uiTrnAbsence_OpenRowDetil(ByRef dataset As DataSet, ByVal employee_fingerid As String, ByVal result_Start_date As String, ByVal result_End_date As String) As Boolean
        dataset = New DataSet
        dataset.Tables.Add(DorPeriodRows("tbl_Absence", "transaction_absence", "absence_date", employee_fingerid, result_Start_date, result_End_date))
        Return True
    End Function

    <WebMethod()>
    Public Function uiTrnOvertime_OpenRowDetil(ByRef dataset As DataSet, ByVal employee_fingerid As String, ByVal result_Start_date As String, ByVal result_End_date As String) As Boolean
        dataset = New DataSet
        dataset.Tables.Add(DorPeriodRows("tbl_Absenceovertime", "transaction_absenceovertime", "absenceovertime_date", employee_fingerid, result_Start_date, result_End_date))
        Return True
    End Function

    ''' <summary>Applies the rows of "tbl_Absence_Temp" to transaction_absence and sends them back as saved.</summary>
    <WebMethod()>
    Public Function uiTrnAbsence02_Save(ByRef objdst As DataSet, ByVal employee_id As String, ByVal username As String) As Boolean
        Dim saved As DataTable = SaveTable(objdst.Tables("tbl_Absence_Temp"), "transaction_absence", "absence_id")
        objdst = New DataSet
        objdst.Tables.Add(saved)
        Return True
    End Function

    ''' <summary>Applies the rows of "tbl_Absenceovertime_Temp" to transaction_absenceovertime.</summary>
    <WebMethod()>
    Public Function uiTrnOvertime_Save(ByRef objdst As DataSet, ByVal employee_id As String, ByVal username As String) As Boolean
        Dim saved As DataTable = SaveTable(objdst.Tables("tbl_Absenceovertime_Temp"), "transaction_absenceovertime", "absenceovertime_id")
        objdst = New DataSet
        objdst.Tables.Add(saved)
        Return True
    End Function

    <WebMethod()>
    Public Function uiTrnAbsence_DeleteRow(ByVal Absence_id As String) As Boolean
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand("DELETE FROM transaction_absence WHERE absence_id = @id", connection)
            command.Parameters.AddWithValue("@id", Absence_id)
            Return command.ExecuteNonQuery() > 0
        End Using
    End Function

    ''' <summary>The outlets' attendance that meets the criteria, as "tbl_absensiPOS".</summary>
    <WebMethod()>
    Public Function RetrieveAbsensiPOS(ByRef dataset As DataSet, ByVal criteria As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = New DataSet
        dataset.Tables.Add(FillTable(New DataTable("tbl_absensiPOS"), "absensi_pos", criteria))
        Return True
    End Function

    ''' <summary>Stores one attendance line of an uploaded file (date as text).</summary>
    <WebMethod()>
    Public Function uiTrnUpload_Save(ByVal str As String, ByVal strname As String, ByVal strdate As String, ByVal strin As String, ByVal strout As String) As Boolean
        Return DorAddAbsence(str, strname, Date.Parse(strdate, CultureInfo.InvariantCulture), strin, strout)
    End Function

    ''' <summary>Stores one outlet attendance record.</summary>
    <WebMethod()>
    Public Function uiTrnUpload_SaveoOutlet(ByVal str As String, ByVal strname As String, ByVal strdate As Date, ByVal strin As String, ByVal strout As String) As Boolean
        Return DorAddAbsence(str, strname, strdate, strin, strout)
    End Function

    ''' <summary>Stores one uploaded attendance day of a finger id in place of the day stored for it before.</summary>
    Private Shared Function DorAddAbsence(ByVal fingerid As String, ByVal name As String, ByVal day As Date, ByVal tin As String, ByVal tout As String) As Boolean
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand("DELETE FROM transaction_absence WHERE trim(employee_fingerid) = trim(@f) AND absence_date::date = @d::date; INSERT INTO transaction_absence (employee_fingerid, employee_name, absence_date, absence_tin, absence_tout, absence_code) VALUES (@f, @n, @d, @i, @o, 'HK')", connection)
            command.Parameters.AddWithValue("@f", fingerid)
            command.Parameters.AddWithValue("@n", name)
            command.Parameters.AddWithValue("@d", day)
            command.Parameters.AddWithValue("@i", tin)
            command.Parameters.AddWithValue("@o", tout)
            Return command.ExecuteNonQuery() > 0
        End Using
    End Function

    Private Shared Function DorEmployee(ByVal employee_id As String) As DataTable
        Dim table As New DataTable("tbl_MstEmployee")
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand("SELECT * FROM empMstEmployee_Select WHERE employee_id = @id", connection)
            command.Parameters.AddWithValue("@id", employee_id)
            Using adapter As New NpgsqlDataAdapter(command)
                adapter.Fill(table)
            End Using
        End Using
        Return table
    End Function

    ''' <summary>The rows of a finger id whose date column lies between two dates (text yyyy/m/d).</summary>
    Private Shared Function DorPeriodRows(ByVal tableName As String, ByVal source As String, ByVal dateColumn As String, ByVal fingerid As String, ByVal startDate As String, ByVal endDate As String) As DataTable
        Dim table As New DataTable(tableName)
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand("SELECT * FROM " & source & " WHERE trim(employee_fingerid) = trim(@f) AND " & dateColumn & "::date BETWEEN CAST(@s AS date) AND CAST(@e AS date) ORDER BY " & dateColumn, connection)
            command.Parameters.AddWithValue("@f", fingerid)
            command.Parameters.AddWithValue("@s", startDate)
            command.Parameters.AddWithValue("@e", endDate)
            Using adapter As New NpgsqlDataAdapter(command)
                adapter.Fill(table)
            End Using
        End Using
        Return table
    End Function
End Class
