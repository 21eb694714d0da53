' Stand-in server side of part 036_RENROVEX (uiRenroVex, contract articles): its web methods on
' the tables master_pasal and master_pasaldetail.
Imports System.Web.Services
Imports Npgsql
Imports NpgsqlTypes

Partial Public Class ws
    <WebMethod()>
    Public Function uiPasal_OpenRowHeader(ByRef dataset As DataSet, ByVal pasal_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = New DataSet
        dataset.Tables.Add(PasalQuery("SELECT * FROM Ps_RenroVex_Select WHERE pasal_id = @id", pasal_id, "tbl_RenroVex_Temp"))
        Return True
    End Function

    <WebMethod()>
    Public Function uiPasalDetil_OpenRowdetail(ByRef dataset As DataSet, ByVal channel_id As String, ByVal pasal_id As String) As Boolean
        dataset = New DataSet
        dataset.Tables.Add(PasalQuery("SELECT * FROM master_pasaldetail WHERE pasal_id = @id ORDER BY pasal_line", pasal_id, "tbl_Pasaldetail"))
        Return True
    End Function

    ''' <summary>
    ''' Saves the header in "tbl_RenroVex_Temp" (a new id when blank) and the lines in
    ''' "tbl_RenroVexdetil_Temp" under the header's id (the lines arrive without it; a line without a
    ''' number gets the next one, a renumbered one is found by its earlier number); sends the saved header back.
    ''' </summary>
    <WebMethod()>
    Public Function uiPasal_Save(ByRef objdst As DataSet, ByVal pasal_id As String, ByVal username As String) As Boolean
        Dim header As DataTable = objdst.Tables("tbl_RenroVex_Temp")
        Dim lines As DataTable = objdst.Tables("tbl_RenroVexdetil_Temp")
        objdst = New DataSet
        If header IsNot Nothing Then
            For Each row As DataRow In header.Rows
                If row.RowState = DataRowState.Added Then
                    row("pasal_createby") = username
                    row("pasal_createdate") = Now
                ElseIf row.RowState = DataRowState.Modified Then
                    row("pasal_modifyby") = username
                    row("pasal_modifydate") = Now
                End If
            Next
            Dim saved As DataTable = SaveTable(header, "master_pasal", "pasal_id")
            If saved.Rows.Count > 0 Then pasal_id = CStr(saved.Rows(0)("pasal_id"))
            objdst.Tables.Add(saved)
        End If
        If lines IsNot Nothing Then
            Using connection As NpgsqlConnection = Connect(), transaction As NpgsqlTransaction = connection.BeginTransaction()
                ' Renumbered lines first step aside to free numbers (-1 - their earlier one), and deleted lines
                ' go before the rest is stored, so no line meets another on its way to its new number (two may swap).
                For Each row As DataRow In lines.Select("", "", DataViewRowState.ModifiedOriginal)
                    Using command As New NpgsqlCommand("UPDATE master_pasaldetail SET pasal_line = -1 - pasal_line WHERE pasal_id = @id AND pasal_line = @old", connection, transaction)
                        command.Parameters.AddWithValue("@id", pasal_id)
                        command.Parameters.Add("@old", NpgsqlDbType.Integer).Value = row("pasal_line", DataRowVersion.Original)
                        command.ExecuteNonQuery()
                    End Using
                Next
                For Each row As DataRow In lines.Select("", "", DataViewRowState.Deleted).Concat(lines.Select("", "", DataViewRowState.CurrentRows))
                    Using command As New NpgsqlCommand("", connection, transaction)
                        command.Parameters.AddWithValue("@id", pasal_id)
                        command.Parameters.AddWithValue("@user", If(username, ""))
                        If row.RowState = DataRowState.Deleted Then
                            command.CommandText = "DELETE FROM master_pasaldetail WHERE pasal_id = @id AND pasal_line = @line"
                            command.Parameters.AddWithValue("@line", CInt(row("pasal_line", DataRowVersion.Original)))
                        Else
                            command.CommandText = "INSERT INTO master_pasaldetail (pasal_id, pasal_line, pasal_description, pasal_createby, pasal_createdate) " &
                                "VALUES (@id, coalesce(@line, (SELECT coalesce(max(pasal_line), 0) + 10 FROM master_pasaldetail WHERE pasal_id = @id)), @descr, @user, now()) " &
                                "ON CONFLICT (pasal_id, pasal_line) DO UPDATE SET pasal_description = @descr, pasal_modifyby = @user, pasal_modifydate = now()"
                            If row.RowState = DataRowState.Modified Then
                                command.CommandText = "UPDATE master_pasaldetail SET pasal_line = @line WHERE pasal_id = @id AND pasal_line = -1 - @old; " & command.CommandText
                                command.Parameters.Add("@old", NpgsqlDbType.Integer).Value = row("pasal_line", DataRowVersion.Original)
                            End If
                            command.Parameters.Add("@line", NpgsqlDbType.Integer).Value = row("pasal_line")
                            command.Parameters.Add("@descr", NpgsqlDbType.Varchar).Value = row("pasal_description")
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
    Public Function uiRenroVex_DeleteRow(ByVal pasal_id As String) As Boolean
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand("DELETE FROM master_pasal WHERE pasal_id = @id", connection)
            command.Parameters.AddWithValue("@id", pasal_id)
            Return command.ExecuteNonQuery() > 0
        End Using
    End Function

    ''' <summary>The rows of sql (taking the id as @id) in a table of that name.</summary>
    Private Shared Function PasalQuery(ByVal sql As String, ByVal id As String, ByVal name As String) As DataTable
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
