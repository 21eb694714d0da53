' Stand-in server side of part 005_ADM03LOC (uiMstInstallment, installment types): its web
' methods on the table master_installment.
Imports System.Web.Services
Imports Npgsql

Partial Public Class ws
    ''' <summary>
    ''' Inserts (new id) or updates the record in table "tbl_MstInstallment_Temp" and sends it back
    ''' as saved. transaction_installmentid is the id's name in another proxy of the same method.
    ''' </summary>
    <WebMethod()>
    Public Function uiMstinstallment_Save(ByRef objdst As DataSet, ByVal installment_id As String, ByVal username As String, ByVal transaction_installmentid As String) As Boolean
        Dim table As DataTable = objdst.Tables("tbl_MstInstallment_Temp")
        For Each row As DataRow In table.Rows
            If row.RowState = DataRowState.Added Then
                row("installment_createby") = username
                row("installment_createdate") = Now
            ElseIf row.RowState = DataRowState.Modified Then
                row("installment_modifyby") = username
                row("installment_modifydate") = Now
            End If
        Next
        Dim saved As DataTable = SaveTable(table, "master_installment", "installment_id")
        objdst = New DataSet
        objdst.Tables.Add(saved)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstinstallment_DeleteRow(ByVal installment_id As String) As Boolean
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand("DELETE FROM master_installment WHERE installment_id = @id", connection)
            command.Parameters.AddWithValue("@id", CInt(installment_id))
            Return command.ExecuteNonQuery() > 0
        End Using
    End Function

    <WebMethod()>
    Public Function uiMstinstallment_OpenRowHeader(ByRef dataset As DataSet, ByVal installment_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = New DataSet
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand("SELECT * FROM gc_Mstinstallment_SelectWS WHERE installment_id = @id", connection)
            command.Parameters.AddWithValue("@id", CStr(installment_id))
            Using adapter As New NpgsqlDataAdapter(command)
                adapter.Fill(dataset, "tbl_MstInstallment_Temp")
            End Using
        End Using
        Return True
    End Function
End Class
