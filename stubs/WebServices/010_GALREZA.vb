' Stand-in server side of part 010_GALREZA (project budget tree): its web methods on the table
' master_project.
Imports System.Web.Services
Imports Npgsql

Partial Public Class ws
    ''' <summary>Inserts the added and updates the modified project nodes of the first table.</summary>
    <WebMethod()>
    Public Function uiTrnMaster_Project_SaveMaster(ByVal projectid As String, ByVal dataset As DataSet, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        Dim table As DataTable = dataset.Tables(0)
        StampAudit(table, "project", username)
        SaveTable(table, "master_project", "project_id")
        Return True
    End Function

    <WebMethod()>
    Public Function uiTrnMaster_Project_DeleteRow(ByVal project_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        Return ProjectExecute("DELETE FROM master_project WHERE project_id = @id", project_id) > 0
    End Function

    ''' <summary>Marks the project root and its nodes as proposed for approval.</summary>
    <WebMethod()>
    Public Function Propose_Approved(ByVal project_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        Return ProjectExecute("UPDATE master_project SET project_isapproved = true WHERE @id <> '' AND project_path LIKE @id || '%'", project_id) > 0
    End Function

    ''' <summary>Sets the project's budget stage (0 open ... 3 revision 2 closed) on the root and its nodes.</summary>
    <WebMethod()>
    Public Function uiTrnMaster_Closed(ByVal project_id As String, ByVal closed_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        Return ProjectExecute("UPDATE master_project SET project_isclosed = @value WHERE @id <> '' AND project_path LIKE @id || '%'", project_id, closed_id) > 0
    End Function

    ''' <summary>Runs sql with @id (and @value) as parameters; the count of rows it changed.</summary>
    Private Shared Function ProjectExecute(ByVal sql As String, ByVal id As String, Optional ByVal value As Object = Nothing) As Integer
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand(sql, connection)
            command.Parameters.AddWithValue("@id", id)
            If value IsNot Nothing Then command.Parameters.AddWithValue("@value", value)
            Return command.ExecuteNonQuery()
        End Using
    End Function
End Class
