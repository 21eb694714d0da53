' Stand-in server side of part 018_ZALTEBEX (uiTrnpkwt, PKWT contracts): its web methods on the
' tables trn_pkwt and trn_pkwtdetail.
Imports System.Web.Services
Imports Npgsql
Imports NpgsqlTypes

Partial Public Class ws
    <WebMethod()>
    Public Function uiTrnpkwt_OpenRowHeader(ByRef dataset As DataSet, ByVal pkwt_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = New DataSet
        dataset.Tables.Add(PkwtQuery("SELECT * FROM trn_pkwt WHERE pkwt_id = @id", pkwt_id, "tbl_Trnpkwt_Temp"))
        Return True
    End Function

    <WebMethod()>
    Public Function uiTrnpkwtdetail_OpenRowdetail(ByRef dataset As DataSet, ByVal channel_id As String, ByVal pkwt_id As String) As Boolean
        dataset = New DataSet
        dataset.Tables.Add(PkwtQuery("SELECT pkwt_id, pkwtdetail_line, employee_personalid, pkwtdetail_name AS ""pkwtdetail_Name"", pkwtdetail_in, " &
                                     "pkwtdetail_out, pkwtdetail_descr FROM trn_pkwtdetail WHERE pkwt_id = @id ORDER BY pkwtdetail_line", pkwt_id, "tbl_Trnpkwtdetail"))
        Return True
    End Function

    ''' <summary>
    ''' Saves the header in "tbl_Trnpkwt_Temp" (a new id when blank) and the lines in
    ''' "tbl_Trnpkwt_detail" under the header's id (the lines arrive without it; a line without a
    ''' number gets the next one); sends the saved header back.
    ''' </summary>
    <WebMethod()>
    Public Function uiTrnpkwt_Save(ByRef objdst As DataSet, ByVal pkwt_id As String, ByVal username As String) As Boolean
        Dim header As DataTable = objdst.Tables("tbl_Trnpkwt_Temp")
        Dim lines As DataTable = objdst.Tables("tbl_Trnpkwt_detail")
        objdst = New DataSet
        If header IsNot Nothing Then
            For Each row As DataRow In header.Rows
                If row.RowState = DataRowState.Added Then
                    row("pkwt_createby") = username
                    row("pkwt_createdate") = Now
                ElseIf row.RowState = DataRowState.Modified Then
                    row("pkwt_modifyby") = username
                    row("pkwt_modifydate") = Now
                End If
            Next
            Dim saved As DataTable = SaveTable(header, "trn_pkwt", "pkwt_id")
            If saved.Rows.Count > 0 Then pkwt_id = CStr(saved.Rows(0)("pkwt_id"))
            objdst.Tables.Add(saved)
        End If
        If lines IsNot Nothing Then
            Using connection As NpgsqlConnection = Connect(), transaction As NpgsqlTransaction = connection.BeginTransaction()
                For Each row As DataRow In lines.Rows
                    Using command As New NpgsqlCommand("", connection, transaction)
                        command.Parameters.AddWithValue("@id", pkwt_id)
                        If row.RowState = DataRowState.Deleted Then
                            command.CommandText = "DELETE FROM trn_pkwtdetail WHERE pkwt_id = @id AND pkwtdetail_line = @line"
                            command.Parameters.AddWithValue("@line", CInt(row("pkwtdetail_line", DataRowVersion.Original)))
                        Else
                            command.CommandText = "INSERT INTO trn_pkwtdetail VALUES (@id, coalesce(@line, (SELECT coalesce(max(pkwtdetail_line), 0) + 10 " &
                                "FROM trn_pkwtdetail WHERE pkwt_id = @id)), @nik, @name, @in, @out, @descr) ON CONFLICT (pkwt_id, pkwtdetail_line) DO UPDATE SET " &
                                "employee_personalid = @nik, pkwtdetail_name = @name, pkwtdetail_in = @in, pkwtdetail_out = @out, pkwtdetail_descr = @descr"
                            command.Parameters.Add("@line", NpgsqlDbType.Integer).Value = row("pkwtdetail_line")
                            command.Parameters.Add("@nik", NpgsqlDbType.Varchar).Value = row("employee_personalid")
                            command.Parameters.Add("@name", NpgsqlDbType.Varchar).Value = row("pkwtdetail_name")
                            command.Parameters.Add("@in", NpgsqlDbType.Timestamp).Value = row("pkwtdetail_in")
                            command.Parameters.Add("@out", NpgsqlDbType.Timestamp).Value = row("pkwtdetail_out")
                            command.Parameters.Add("@descr", NpgsqlDbType.Varchar).Value = row("pkwtdetail_descr")
                        End If
                        command.ExecuteNonQuery()
                    End Using
                Next
                transaction.Commit()
            End Using
        End If
        Return True
    End Function

    <WebMethod()>
    Public Function uiTrnpkwtdetail_DeleteRow(ByVal pkwt_id As String) As Boolean
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand("DELETE FROM trn_pkwt WHERE pkwt_id = @id", connection)
            command.Parameters.AddWithValue("@id", pkwt_id)
            Return command.ExecuteNonQuery() > 0
        End Using
    End Function

    ''' <summary>The rows of sql (taking the id as @id) in a table of that name.</summary>
    Private Shared Function PkwtQuery(ByVal sql As String, ByVal id As String, ByVal name As String) As DataTable
        Dim table As New DataTable(name)
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand(sql, connection)
            command.Parameters.AddWithValue("@id", If(id, ""))
            Using adapter As New NpgsqlDataAdapter(command)
                adapter.Fill(table)
            End Using
        End Using
        Return table
    End Function
End Class
