' Stand-in server side of part 039_REC01HR (uiMstRecruitment, applicants): its web methods on the
' table master_recruitment and its five line tables.
Imports System.Web.Services
Imports Npgsql

Partial Public Class ws
    ''' <summary>The line tables: the name the screen sends them under, the database table, the line id column.</summary>
    Private Shared ReadOnly RecruitmentLines As String()() = {
        New String() {"tbl_MstRecruitmentEducation_Temp", "master_recruitmenteducation", "recruitmenteducation_id"},
        New String() {"tbl_MstRecruitmenttrainingexp_Temp", "master_recruitmenttrainingexp", "recruitmenttrainingexp_id"},
        New String() {"tbl_MstRecruitmentfamily_Temp", "master_recruitmentfamily", "recruitmentfamily_id"},
        New String() {"tbl_MstRecruitmentworkexp_Temp", "master_recruitmentworkexp", "recruitmentworkexp_id"},
        New String() {"tbl_MstRecruitmentrelation_Temp", "master_recruitmentrelation", "recruitmentrelation_id"}}

    ''' <summary>
    ''' Saves the header in "tbl_MstRecruitment_Temp" (insert with a new id when added, else update)
    ''' and the lines by their row state under the header's id; sends the saved header back.
    ''' </summary>
    <WebMethod()>
    Public Function uiMstRecruitment_Save(ByRef objdst As DataSet, ByVal Recruitment_id As String, ByVal username As String) As Boolean
        Dim result As New DataSet
        Dim header As DataTable = objdst.Tables("tbl_MstRecruitment_Temp")
        If header IsNot Nothing Then
            For Each row As DataRow In header.Rows
                If row.RowState = DataRowState.Added Then
                    row("Recruitment_createby") = username
                    row("Recruitment_createdate") = Now
                ElseIf row.RowState = DataRowState.Modified Then
                    row("Recruitment_modifyby") = username
                    row("Recruitment_modifydate") = Now
                End If
            Next
            Dim saved As DataTable = SaveTable(header, "master_recruitment", "recruitment_id")
            If saved.Rows.Count > 0 Then Recruitment_id = CStr(saved.Rows(0)("Recruitment_id")).Trim()
            result.Tables.Add(saved)
        End If
        For Each line As String() In RecruitmentLines
            Dim table As DataTable = objdst.Tables(line(0))
            If table Is Nothing Then Continue For
            Using connection As NpgsqlConnection = Connect()
                For Each row As DataRow In table.Rows
                    If row.RowState <> DataRowState.Added Then Continue For
                    ' The sent lines hold the id the header had before the save.
                    row("recruitment_id") = Recruitment_id
                    If Convert.ToString(row(line(2))).Trim() = "" Then
                        row(line(2)) = NextLineId(connection, line(1), line(2), Recruitment_id, table)
                    ElseIf LineExists(connection, line(1), line(2), Recruitment_id, row(line(2))) Then
                        ' A line sent again by a later save is updated, not inserted twice.
                        row.AcceptChanges()
                        row.SetModified()
                    End If
                Next
            End Using
            SaveTable(table, line(1), "recruitment_id", line(2))
        Next
        objdst = result
        Return True
    End Function

    Private Shared Function NextLineId(ByVal connection As NpgsqlConnection, ByVal table As String, ByVal idColumn As String, ByVal id As String, ByVal lines As DataTable) As String
        Using command As New NpgsqlCommand("SELECT coalesce(max(" & idColumn & "::integer), 0) + 10 FROM " & table & " WHERE recruitment_id = @id AND " & idColumn & " ~ '^[0-9]+$'", connection)
            command.Parameters.AddWithValue("@id", id)
            Return CStr((From r In lines.Rows.Cast(Of DataRow)() Where r.RowState <> DataRowState.Deleted AndAlso IsNumeric(r(idColumn))
                         Select CInt(r(idColumn)) + 10).Concat({CInt(command.ExecuteScalar())}).Max())
        End Using
    End Function

    Private Shared Function LineExists(ByVal connection As NpgsqlConnection, ByVal table As String, ByVal idColumn As String, ByVal id As String, ByVal lineId As Object) As Boolean
        Using command As New NpgsqlCommand("SELECT count(*) FROM " & table & " WHERE recruitment_id = @id AND " & idColumn & " = @line", connection)
            command.Parameters.AddWithValue("@id", id)
            command.Parameters.AddWithValue("@line", Convert.ToString(lineId))
            Return CLng(command.ExecuteScalar()) > 0
        End Using
    End Function

    ''' <summary>Deletes the applicant and its lines.</summary>
    <WebMethod()>
    Public Function uiMstRecruitment_DeleteRow(ByVal Recruitment_id As String) As Boolean
        Using connection As NpgsqlConnection = Connect(), transaction As NpgsqlTransaction = connection.BeginTransaction()
            Dim count As Integer
            For Each table As String In (From l In RecruitmentLines Select l(1)).Concat({"master_recruitment"})
                Using command As New NpgsqlCommand("DELETE FROM " & table & " WHERE recruitment_id = @id", connection, transaction)
                    command.Parameters.AddWithValue("@id", Recruitment_id)
                    count = command.ExecuteNonQuery()
                End Using
            Next
            transaction.Commit()
            Return count > 0
        End Using
    End Function

    <WebMethod()>
    Public Function uiMstRecruitment_OpenRowHeader(ByRef dataset As DataSet, ByVal Recruitment_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        Return RecruitmentTable(dataset, "master_recruitment", "tbl_MstRecruitment_Temp", Recruitment_id)
    End Function

    <WebMethod()>
    Public Function uiMstRecruitment_OpenRowDetil(ByRef dataset As DataSet, ByVal Recruitment_id As String) As Boolean
        Return RecruitmentTable(dataset, "master_recruitmenteducation", "tbl_MstRecruitmenteducation", Recruitment_id)
    End Function

    <WebMethod()>
    Public Function uiMstRecruitment_OpenRowTrainingExp(ByRef dataset As DataSet, ByVal Recruitment_id As String) As Boolean
        Return RecruitmentTable(dataset, "master_recruitmenttrainingexp", "tbl_MstRecruitmentTrainingExp", Recruitment_id)
    End Function

    <WebMethod()>
    Public Function uiMstRecruitment_OpenRowFamily(ByRef dataset As DataSet, ByVal Recruitment_id As String) As Boolean
        Return RecruitmentTable(dataset, "master_recruitmentfamily", "tbl_MstRecruitmentfamily", Recruitment_id)
    End Function

    <WebMethod()>
    Public Function uiMstRecruitment_OpenRowWorkExp(ByRef dataset As DataSet, ByVal Recruitment_id As String) As Boolean
        Return RecruitmentTable(dataset, "master_recruitmentworkexp", "tbl_MstRecruitmentWorkExp", Recruitment_id)
    End Function

    <WebMethod()>
    Public Function uiMstRecruitment_OpenRowRelation(ByRef dataset As DataSet, ByVal Recruitment_id As String) As Boolean
        Return RecruitmentTable(dataset, "master_recruitmentrelation", "tbl_MstRecruitmentRelation", Recruitment_id)
    End Function

    ''' <summary>
    ''' The applicant's rows of a table, in a new DataSet under the name the screen reads, the
    ''' columns spelt as its tables spell them ("Recruitment..."; PostgreSQL gives them in lower case).
    ''' </summary>
    Private Shared Function RecruitmentTable(ByRef dataset As DataSet, ByVal table As String, ByVal name As String, ByVal id As String) As Boolean
        dataset = New DataSet
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand("SELECT * FROM " & table & " WHERE recruitment_id = @id ORDER BY 2", connection)
            command.Parameters.AddWithValue("@id", id)
            Using adapter As New NpgsqlDataAdapter(command)
                adapter.Fill(dataset, name)
            End Using
        End Using
        Spell(dataset.Tables(name), "Recruitment")
        Return True
    End Function
End Class
