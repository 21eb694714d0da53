' Stand-in server side of part 035_EVVONEX (uiMstMedicalType, uiMstmedicalplafon): the web methods
' of its wsMedical proxy that the screens call, on the tables master_medicaltype and
' master_medicalplafon.
Imports System.Web.Services
Imports Npgsql

Partial Public Class ws
    ''' <summary>
    ''' Stamps the create (Added) or modify (Modified) date of the rows about to be saved. An update
    ''' leaves the stored create columns: the screen does not hold them after its own insert.
    ''' </summary>
    Private Shared Sub MdcStamp(ByVal table As DataTable, ByVal prefix As String)
        For Each row As DataRow In table.Rows
            If row.RowState = DataRowState.Added Then
                row(prefix & "_createdate") = Now
            ElseIf row.RowState = DataRowState.Modified Then
                row(prefix & "_modifydate") = Now
            End If
        Next
        If table.Select("", "", DataViewRowState.Added).Length = 0 Then
            For Each column As String In {prefix & "_createby", prefix & "_createdate"}
                If table.Columns.Contains(column) Then table.Columns.Remove(column)
            Next
        End If
    End Sub

    ''' <summary>Fills dataset with the rows of view whose key column equals id.</summary>
    Private Shared Function MdcOpenRow(ByVal view As String, ByVal key As String, ByVal id As String) As DataSet
        Dim dataset As New DataSet
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand("SELECT * FROM " & view & " WHERE " & key & " = @id", connection)
            command.Parameters.AddWithValue("@id", If(id, ""))
            Using adapter As New NpgsqlDataAdapter(command)
                adapter.Fill(dataset, "datatable")
            End Using
        End Using
        Return dataset
    End Function

    ''' <summary>Deletes the row of table whose key column equals id; True when one was deleted.</summary>
    Private Shared Function MdcDelete(ByVal table As String, ByVal key As String, ByVal id As String) As Boolean
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand("DELETE FROM " & table & " WHERE " & key & " = @id", connection)
            command.Parameters.AddWithValue("@id", If(id, ""))
            Return command.ExecuteNonQuery() > 0
        End Using
    End Function

    <WebMethod()>
    Public Function uiMstMedicalType_OpenRowHeader(ByRef dataset As DataSet, ByVal channel_id As String, ByVal medicaltype_id As String) As Boolean
        dataset = MdcOpenRow("mdc_tcfMstMedicaltype_Select", "medicaltype_id", medicaltype_id)
        Return True
    End Function

    ''' <summary>Inserts (Added) or updates (Modified) the medical type; medicaltype_id gets the saved id.</summary>
    <WebMethod()>
    Public Function uiMstMedicalType_SaveMaster(ByRef medicaltype_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean
        MdcStamp(objTbl, "medicaltype")
        Dim saved As DataTable = SaveTable(objTbl, "master_medicaltype", "medicaltype_id")
        If saved.Rows.Count > 0 Then medicaltype_id = CStr(saved.Rows(0)("medicaltype_id"))
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstMedicalType_DeleteRow(ByVal rowIndex As Integer, ByVal medicaltype_id As String) As Boolean
        Return MdcDelete("master_medicaltype", "medicaltype_id", medicaltype_id)
    End Function

    <WebMethod()>
    Public Function uiMstmedicalplafon_OpenRowheader(ByRef dataset As DataSet, ByVal medicalplafon_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal channel_id As String) As Boolean
        dataset = MdcOpenRow("mdc_tcfMstMedicalplafon_Select", "medicalplafon_id", medicalplafon_id)
        Return True
    End Function

    ''' <summary>
    ''' Inserts (Added; the database generates the id, the screen's id box being disabled) or updates
    ''' (Modified) the medical ceiling; medicaltype_id gets the saved medicalplafon_id.
    ''' </summary>
    <WebMethod()>
    Public Function uiMstmedicalplafon_SaveMaster(ByRef medicaltype_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean
        MdcStamp(objTbl, "medicalplafon")
        Dim saved As DataTable = SaveTable(objTbl, "master_medicalplafon", "medicalplafon_id")
        If saved.Rows.Count > 0 Then medicaltype_id = CStr(saved.Rows(0)("medicalplafon_id"))
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstmedicalplafon_DeleteRow(ByVal rowIndex As Integer, ByVal medicalplafon_id As String) As Boolean
        Return MdcDelete("master_medicalplafon", "medicalplafon_id", medicalplafon_id)
    End Function
End Class
