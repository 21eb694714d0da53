' Stand-in server side of part 007_ADM03MSTTRAINING (uiMstComponent, uiMstGroupSchema,
' uiMstTraining; 028's uiMstComponent calls the component methods too): its web methods on the
' tables master_component, master_groupschema(+detil) and master_trainingtype.
Imports System.Web.Services
Imports Npgsql

Partial Public Class ws
    ''' <summary>Deletes the rows of table whose column equals id; True when one was.</summary>
    Private Shared Function DeleteWhere(ByVal table As String, ByVal column As String, ByVal id As Object) As Boolean
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand("DELETE FROM " & table & " WHERE " & column & " = @id", connection)
            command.Parameters.AddWithValue("@id", id)
            Return command.ExecuteNonQuery() > 0
        End Using
    End Function

    ''' <summary>Inserts (id 0 gets the next id) or updates the component in "tbl_MstComponent_Temp", sent back as saved.</summary>
    <WebMethod()>
    Public Function uiMstComponent_Save(ByRef objdst As DataSet, ByVal Component_id As String, ByVal username As String) As Boolean
        Dim table As DataTable = objdst.Tables("tbl_MstComponent_Temp")
        StampAudit(table, "component", username)
        Dim saved As DataTable = SaveTable(table, "master_component", "component_id")
        objdst = New DataSet
        objdst.Tables.Add(saved)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstComponent_DeleteRow(ByVal component_id As String) As Boolean
        Return DeleteWhere("master_component", "component_id", CLng(component_id))
    End Function

    ''' <summary>
    ''' Saves the group schema header in "tbl_GroupSchema_Temp" (a blank id gets the next one) and
    ''' its lines in "tbl_GroupSchemaDetil_Temp" under the header's id (new lines get their own id);
    ''' the saved header is sent back.
    ''' </summary>
    <WebMethod()>
    Public Function uiMstGroupSchema_Save(ByRef objdst As DataSet, ByVal GroupSchema_id As String, ByVal username As String) As Boolean
        Dim result As New DataSet
        Dim header As DataTable = objdst.Tables("tbl_GroupSchema_Temp")
        If header IsNot Nothing Then
            StampAudit(header, "GroupSchema", username)
            Dim saved As DataTable = SaveTable(header, "master_groupschema", "GroupSchema_id")
            If saved.Rows.Count > 0 Then GroupSchema_id = saved.Rows(0)("GroupSchema_id").ToString
            result.Tables.Add(saved)
        End If
        Dim lines As DataTable = objdst.Tables("tbl_GroupSchemaDetil_Temp")
        If lines IsNot Nothing Then
            For Each row As DataRow In lines.Rows
                If row.RowState = DataRowState.Added Then
                    row("groupschemadetil_id") = DBNull.Value
                    row("groupschema_id") = GroupSchema_id
                ElseIf row.RowState = DataRowState.Modified Then
                    row("groupschema_id") = GroupSchema_id
                End If
            Next
            SaveTable(lines, "master_groupschemadetil", "groupschemadetil_id")
        End If
        objdst = result
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstGroupSchema_DeleteRow(ByVal groupschema_id As String) As Boolean
        Return DeleteWhere("master_groupschema", "groupschema_id", groupschema_id)
    End Function

    ''' <summary>The lines of the group schema, in table "tbl_MstGroupSchemadetail".</summary>
    <WebMethod()>
    Public Function uiMstgroupschema_OpenRowDetil(ByRef dataset As DataSet, ByVal groupschema_id As String) As Boolean
        dataset = New DataSet
        Dim table As DataTable = dataset.Tables.Add("tbl_MstGroupSchemadetail")
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand("SELECT * FROM gcMstGroupSchemadetail_Select WHERE groupschema_id = @id", connection)
            command.Parameters.AddWithValue("@id", groupschema_id)
            Using adapter As New NpgsqlDataAdapter(command)
                adapter.Fill(table)
            End Using
        End Using
        Return True
    End Function

    ''' <summary>Inserts or updates the training type in "tbl_TrainingType_Temp", sent back as saved.</summary>
    <WebMethod()>
    Public Function uiMstTrainingType_Save(ByRef objdst As DataSet, ByVal trainingtype_id As String, ByVal username As String) As Boolean
        Dim table As DataTable = objdst.Tables("tbl_TrainingType_Temp")
        StampAudit(table, "trainingtype", username)
        Dim saved As DataTable = SaveTable(table, "master_trainingtype", "trainingtype_id")
        objdst = New DataSet
        objdst.Tables.Add(saved)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstTrainingType_DeleteRow(ByVal trainingtype_id As String) As Boolean
        Return DeleteWhere("master_trainingtype", "trainingtype_id", trainingtype_id)
    End Function
End Class
