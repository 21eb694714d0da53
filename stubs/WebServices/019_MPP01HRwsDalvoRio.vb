' Stand-in server side of part 019_MPP01HRwsDalvoRio (the wsDalvoRio proxy): the calls no other part
' serves - the attendance upload, overtime, attendance input, salary scheme, salary and manpower
' planning records, their Get* checks and the two "non" reports.
Imports System.Web.Services
Imports Npgsql

Partial Public Class ws
    ''' <summary>The rows of sql (values as parameters @p0, @p1, ...) as DataSet table tableName.</summary>
    Private Shared Function MppRows(ByVal sql As String, ByVal tableName As String, ByVal ParamArray values() As Object) As DataSet
        Dim dataset As New DataSet
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand(sql, connection)
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("@p" & i, If(values(i), ""))
            Next
            Using adapter As New NpgsqlDataAdapter(command)
                adapter.Fill(dataset, tableName)
            End Using
        End Using
        Return dataset
    End Function

    Private Shared Function MppExists(ByVal sql As String, ByVal ParamArray values() As Object) As Boolean
        Return MppRows("SELECT 1 WHERE EXISTS (" & sql & ")", "datatable", values).Tables(0).Rows.Count > 0
    End Function

    Private Shared Function MppExecute(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand(sql, connection)
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("@p" & i, If(values(i), ""))
            Next
            Return command.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>
    ''' Applies the added/modified/deleted rows of the sent table tableName (when sent) to
    ''' dbTable, stamping its audit columns (prefix_createby ...) where the table holds them, and
    ''' adds the saved rows to result.
    ''' </summary>
    Private Shared Sub MppSave(ByVal objdst As DataSet, ByVal result As DataSet, ByVal tableName As String, ByVal username As String, ByVal prefix As String, ByVal dbTable As String, ByVal ParamArray keys() As String)
        Dim table As DataTable = objdst.Tables(tableName)
        If table Is Nothing Then Return
        For Each row As DataRow In table.Rows
            If row.RowState = DataRowState.Added AndAlso table.Columns.Contains(prefix & "_createby") Then
                row(prefix & "_createby") = username
                row(prefix & "_createdate") = Now
            ElseIf row.RowState = DataRowState.Modified AndAlso table.Columns.Contains(prefix & "_modifyby") Then
                row(prefix & "_modifyby") = username
                row(prefix & "_modifydate") = Now
            End If
        Next
        result.Tables.Add(SaveTable(table, dbTable, keys))
    End Sub

    ''' <summary>Inserts or updates the uploaded month row of master_absen; nik is the employee's NIK (or id).</summary>
    <WebMethod()>
    Public Function uiMstUpload_SaveAbsen(ByVal nik As String, ByVal tahun As String, ByVal bulan As String, ByVal q As Decimal, ByVal menit As Decimal, ByVal cuti As Decimal, ByVal sakit As Decimal, ByVal izin As Decimal, ByVal tk As Decimal, ByVal hdr As Decimal, ByVal hakcuti As Decimal, ByVal dipakai As Decimal, ByVal sisacuti As Decimal, ByVal shift As Decimal, ByVal uangshift As Decimal, ByVal jmljamlembur As Decimal, ByVal uangmknlembur As Decimal, ByVal salary_id As String, ByVal username As String) As Boolean
        Return MppExecute("INSERT INTO master_absen (employee_personalid, tahun, bulan, q, menit, cuti, sakit, izin, tk, hdr, hakcuti, dipakai, sisacuti, shift, uangshift, jmljamlembur, uangmknlembur, salary_id, absen_createby, absen_createdate) " & _
            "VALUES (coalesce((SELECT employee_id FROM master_employee WHERE employee_personalid = @p0 LIMIT 1), @p0), @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, @p14, @p15, @p16, @p17, @p18, now()) " & _
            "ON CONFLICT (employee_personalid, tahun, bulan) DO UPDATE SET q = @p3, menit = @p4, cuti = @p5, sakit = @p6, izin = @p7, tk = @p8, hdr = @p9, hakcuti = @p10, dipakai = @p11, " & _
            "sisacuti = @p12, shift = @p13, uangshift = @p14, jmljamlembur = @p15, uangmknlembur = @p16, salary_id = @p17, absen_modifyby = @p18, absen_modifydate = now()", _
            nik, tahun, bulan, q, menit, cuti, sakit, izin, tk, hdr, hakcuti, dipakai, sisacuti, shift, uangshift, jmljamlembur, uangmknlembur, salary_id, username) > 0
    End Function

    <WebMethod()>
    Public Function uiMstlembur_OpenRowDetil(ByRef dataset As DataSet, ByVal Employee_id As String) As Boolean
        dataset = MppRows("SELECT * FROM master_lembur WHERE employee_personalid = @p0 ORDER BY tahun, bulan::int", "tbl_MstLembur", Employee_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstlembur_Save(ByRef objdst As DataSet, ByVal Employee_personalid As String, ByVal username As String) As Boolean
        Dim result As New DataSet
        MppSave(objdst, result, "tbl_MstLembur", username, "lembur", "master_lembur", "employee_personalid", "tahun", "bulan")
        objdst = result
        Return True
    End Function

    ''' <summary>The employee record (tbl_MstEmployee), as 002's attendance header.</summary>
    <WebMethod()>
    Public Function uiInputAbsen_OpenRowHeader(ByRef dataset As DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = MppRows("SELECT * FROM master_employee WHERE employee_id = @p0", "tbl_MstEmployee", Employee_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiInputabsen_OpenRowDetil(ByRef dataset As DataSet, ByVal Employee_id As String) As Boolean
        dataset = MppRows("SELECT * FROM master_inputabsen WHERE employee_id = @p0 ORDER BY tahun, bulan::int", "tbl_InputAbsen", Employee_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiInputabsen_Save(ByRef objdst As DataSet, ByVal Employee_id As String, ByVal username As String) As Boolean
        Dim result As New DataSet
        MppSave(objdst, result, "tbl_InputAbsen", username, "inputabsen", "master_inputabsen", "employee_id", "tahun", "bulan")
        objdst = result
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstgaji_OpenRowHeader(ByRef dataset As DataSet, ByVal salary_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = MppRows("SELECT * FROM master_gaji WHERE salary_id = @p0", "tbl_MstGaji", salary_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstgaji_OpenRowDetil(ByRef dataset As DataSet, ByVal salary_id As String) As Boolean
        dataset = MppRows("SELECT * FROM master_gajidetil WHERE salary_id = @p0 ORDER BY gajidetil_id", "tbl_MstGajiDetil", salary_id)
        Return True
    End Function

    ''' <summary>Applies the sent header (tbl_MstGaji) and lines (tbl_MstGajiDetil).</summary>
    <WebMethod()>
    Public Function uiMstgaji_Save(ByRef objdst As DataSet, ByVal salary_id As String, ByVal username As String) As Boolean
        Dim result As New DataSet
        MppSave(objdst, result, "tbl_MstGaji", username, "gaji", "master_gaji", "salary_id")
        MppSave(objdst, result, "tbl_MstGajiDetil", username, "gajidetil", "master_gajidetil", "gajidetil_id")
        objdst = result
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstgaji_DeleteRow(ByVal salary_id As String) As Boolean
        MppExecute("DELETE FROM master_gajidetil WHERE salary_id = @p0", salary_id)
        Return MppExecute("DELETE FROM master_gaji WHERE salary_id = @p0", salary_id) > 0
    End Function

    <WebMethod()>
    Public Function uiMstsalary_OpenRowHeader(ByRef dataset As DataSet, ByVal salary_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = MppRows("SELECT * FROM master_salary WHERE salary_id = @p0", "tbl_MstSalary", salary_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstSalary_Save(ByRef objdst As DataSet, ByVal salary_id As String, ByVal username As String) As Boolean
        Dim result As New DataSet
        MppSave(objdst, result, "tbl_MstSalary", username, "salary", "master_salary", "salary_id")
        objdst = result
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstSalary_DeleteRow(ByVal salary_id As String) As Boolean
        Return MppExecute("DELETE FROM master_salary WHERE salary_id = @p0", CInt(salary_id)) > 0
    End Function

    <WebMethod()>
    Public Function uiMstMpp_OpenRowHeader(ByRef dataset As DataSet, ByVal mpp_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = MppRows("SELECT * FROM master_mpp WHERE mpp_id = @p0", "tbl_MstMpp", mpp_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstMpp_Save(ByRef objdst As DataSet, ByVal mpp_id As String, ByVal username As String) As Boolean
        Dim result As New DataSet
        MppSave(objdst, result, "tbl_MstMpp", username, "mpp", "master_mpp", "mpp_id")
        objdst = result
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstMpp_DeleteRow(ByVal mpp_id As String) As Boolean
        Return MppExecute("DELETE FROM master_mpp WHERE mpp_id = @p0", CInt(mpp_id)) > 0
    End Function

    ''' <summary>The department's employees ("" or "0" = all) with no attendance row that month.</summary>
    <WebMethod()>
    Public Function RetrieveReportnonAbsen(ByRef dataset As DataSet, ByVal department_id As String, ByVal bulan As String, ByVal tahun As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = MppRows("SELECT * FROM master_employee e WHERE (@p0 IN ('', '0') OR e.department_id = @p0) AND NOT EXISTS " & _
            "(SELECT 1 FROM master_absen a WHERE a.employee_personalid = e.employee_id AND a.tahun = @p1 AND a.bulan = @p2) ORDER BY e.employee_id", _
            "datatable", If(department_id, "").Trim, If(tahun, "").Trim, If(bulan, "").Trim)
        Return True
    End Function

    ''' <summary>The department's (unit's) employees ("" or "0" = all) with no salary record.</summary>
    <WebMethod()>
    Public Function RetrieveReportnonsalary(ByRef dataset As DataSet, ByVal department_id As String, ByVal unit_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = MppRows("SELECT * FROM master_employee e WHERE (@p0 IN ('', '0') OR e.department_id = @p0) AND (@p1 IN ('', '0') OR e.unit_id = @p1) " & _
            "AND NOT EXISTS (SELECT 1 FROM master_salary s WHERE s.employee_id = e.employee_id) ORDER BY e.employee_id", _
            "datatable", If(department_id, "").Trim, If(unit_id, "").Trim)
        Return True
    End Function

    <WebMethod()>
    Public Function Getlembur(ByVal tahun As String, ByVal bulan As String, ByVal department_id As String) As Boolean
        Return MppExists("SELECT 1 FROM master_lembur WHERE tahun = @p0 AND bulan = @p1 AND department_id = @p2", tahun, bulan, department_id)
    End Function

    <WebMethod()>
    Public Function Getmpp(ByVal tahun As String, ByVal bulan As String, ByVal unit_id As String) As Boolean
        Return MppExists("SELECT 1 FROM master_mpp WHERE tahun = @p0 AND bulan = @p1 AND unit_id = @p2", tahun, bulan, unit_id)
    End Function

    <WebMethod()>
    Public Function GetGajidtl(ByVal department_id As String, ByVal unit_id As String) As Boolean
        Return MppExists("SELECT 1 FROM master_gajidetil WHERE department_id = @p0 AND unit_id = @p1", department_id, unit_id)
    End Function
End Class
