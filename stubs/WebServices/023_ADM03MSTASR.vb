' Stand-in server side of part 023_ADM03MSTASR (uiMstAsuransi, insurance rates): its web methods
' on the table master_asuransi.
Imports System.Web.Services
Imports Npgsql

Partial Public Class ws
    ''' <summary>
    ''' Inserts (new id) or updates the record in table "tbl_MstAsuransi_Temp" and sends it back as saved.
    ''' </summary>
    <WebMethod()>
    Public Function uiMstAsuransi_Save(ByRef objdst As DataSet, ByVal asuransi_id As String, ByVal username As String) As Boolean
        Dim table As DataTable = objdst.Tables("tbl_MstAsuransi_Temp")
        StampAudit(table, "asuransi", username)
        Dim saved As DataTable = SaveTable(table, "master_asuransi", "asuransi_id")
        objdst = New DataSet
        objdst.Tables.Add(saved)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstAsuransi_DeleteRow(ByVal asuransi_id As String) As Boolean
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand("DELETE FROM master_asuransi WHERE asuransi_id = @id", connection)
            command.Parameters.AddWithValue("@id", CInt(asuransi_id))
            Return command.ExecuteNonQuery() > 0
        End Using
    End Function

    <WebMethod()>
    Public Function uiMstasuransi_OpenRowHeader(ByRef dataset As DataSet, ByVal asuransi_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = New DataSet
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand("SELECT * FROM adm03MstAsuransi_Select WHERE asuransi_id = @id", connection)
            command.Parameters.AddWithValue("@id", CStr(asuransi_id))
            Using adapter As New NpgsqlDataAdapter(command)
                adapter.Fill(dataset, "tbl_MstAsuransi_Temp")
            End Using
        End Using
        Return True
    End Function
End Class
