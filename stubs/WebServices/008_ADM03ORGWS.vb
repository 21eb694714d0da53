' Stand-in server side of part 008_ADM03ORGWS (uiMstBranch, uiMstStrukturunit; uiMstRegion goes to
' the database itself): open and save a branch or organisation unit with its properties, region
' links and approvals, and delete one.
Imports System.Web.Services
Imports Npgsql

Partial Public Class ws
    <WebMethod()>
    Public Function uiMstBranch_OpenRowMaster(ByRef dataset As DataSet, ByVal channel_id As String, ByVal branch_id As String) As Boolean
        Fill(Target(dataset), "SELECT * FROM adm03_MstBranch_Select WHERE branch_id = @p0", branch_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstBranch_OpenRowDetil(ByRef dataset As DataSet, ByVal channel_id As String, ByVal branch_id As String) As Boolean
        dataset = New DataSet
        Fill(dataset.Tables.Add("tbl_MstBranchprop"), "SELECT * FROM master_branchprop WHERE branch_id = @p0 ORDER BY branchprop_line", branch_id)
        Return True
    End Function

    ''' <summary>Every region, selected where the branch is linked to it.</summary>
    <WebMethod()>
    Public Function uiMstBranch_OpenRowBranchRegion(ByRef dataset As DataSet, ByVal branch_id As String) As Boolean
        dataset = New DataSet
        Fill(dataset.Tables.Add("tbl_MstBranchregion"), "SELECT l.branch_id IS NOT NULL AS selected, r.region_id, r.region_name, " &
             "CAST(@p0 AS varchar) AS branch_id, l.regionbranch_codes, l.regionbranch_codesal, l.regionbranch_codeh, l.regionbranch_codel, " &
             "l.regionbranch_pic, l.regionbranch_telp, l.regionbranch_modem, COALESCE(l.regionbranch_isdisabled, false) AS regionbranch_isdisabled, l.rowid " &
             "FROM master_region r LEFT JOIN master_regionbranch l ON l.region_id = r.region_id AND l.branch_id = @p0 " &
             "ORDER BY COALESCE(r.region_path, rpad(r.region_id, 5)), r.region_id", branch_id)
        Return True
    End Function

    ''' <summary>
    ''' Saves the branch ("#Manual" takes the next B000000 number, handed back in branch_id), its
    ''' properties and its region links (a ticked row is a link), and sends back the saved branch.
    ''' </summary>
    <WebMethod()>
    Public Function uiMstBranch_Save(ByRef branch_id As Object, ByRef objdst As DataSet, ByVal username As String) As Boolean
        Dim id As String = NewId(CStr(branch_id), "SELECT 'B' || lpad((COALESCE(max(substr(branch_id, 2)::int), 0) + 1)::text, 6, '0') FROM master_branch WHERE branch_id ~ '^B[0-9]{6}$'")
        Dim master As DataTable = objdst.Tables("tbl_MstBranch_Temp")
        If master IsNot Nothing Then
            Stamp(master, "branch", id, username)
            SaveTable(master, "master_branch", "branch_id")
        End If
        SaveLines(objdst.Tables("tbl_MstBranchprop"), "master_branchprop", "branch_id", id, "branchprop_line")
        Dim links As DataTable = objdst.Tables("tbl_MstBranchregion")
        If links IsNot Nothing Then
            For Each row As DataRow In links.Rows
                If row.RowState = DataRowState.Added OrElse row.RowState = DataRowState.Modified Then
                    ExecuteOrg(If(CBool(row("selected")), "INSERT INTO master_regionbranch (region_id, branch_id) VALUES (@p0, @p1) ON CONFLICT DO NOTHING",
                               "DELETE FROM master_regionbranch WHERE region_id = @p0 AND branch_id = @p1"), CStr(row("region_id")), id)
                End If
            Next
        End If
        ExecuteOrg("UPDATE master_branch b SET branch_path = COALESCE((SELECT p.branch_path FROM master_branch p WHERE p.branch_id = b.branch_parent AND p.branch_id <> b.branch_id), '') || rpad(b.branch_id, 7) WHERE b.branch_id = @p0", id)
        objdst = New DataSet
        Fill(objdst.Tables.Add("tbl_MstBranch_Temp"), "SELECT * FROM adm03_MstBranch_Select WHERE branch_id = @p0", id)
        branch_id = id
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstBranch_DeleteRow(ByVal branch_id As String) As Boolean
        ExecuteOrg("DELETE FROM master_branchprop WHERE branch_id = @p0; DELETE FROM master_regionbranch WHERE branch_id = @p0; DELETE FROM master_branch WHERE branch_id = @p0", branch_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstStrukturunit_OpenRowMaster(ByRef dataset As DataSet, ByVal channel_id As String, ByVal strukturunit_id As String) As Boolean
        Fill(Target(dataset), "SELECT * FROM adm03_MstStrukturunit_Select WHERE strukturunit_id = @p0", strukturunit_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstStrukturunit_OpenRowDetil(ByRef dataset As DataSet, ByVal channel_id As String, ByVal strukturunit_id As String) As Boolean
        dataset = New DataSet
        Fill(dataset.Tables.Add("tbl_MstStrukturunitprop"), "SELECT * FROM master_strukturunitprop WHERE strukturunit_id = @p0 ORDER BY strukturunitprop_line", strukturunit_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstStrukturunit_OpenRowApproval(ByRef dataset As DataSet, ByVal channel_id As String, ByVal strukturunit_id As String) As Boolean
        dataset = New DataSet
        Fill(dataset.Tables.Add("tbl_MstStrukturunitApproval"), "SELECT * FROM master_strukturunitapprovalauth WHERE strukturunit_id = @p0 ORDER BY strukturunitapprovalauth_line", strukturunit_id)
        Return True
    End Function

    ''' <summary>
    ''' Saves the unit ("#Manual" takes the next number, handed back in strukturunit_id), its
    ''' properties and its approvals, and sends back the saved unit.
    ''' </summary>
    <WebMethod()>
    Public Function uiMstStrukturunit_Save(ByRef strukturunit_id As Object, ByRef objdst As DataSet, ByVal username As String) As Boolean
        Dim id As String = NewId(CStr(strukturunit_id), "SELECT (COALESCE(max(strukturunit_id::bigint) FILTER (WHERE strukturunit_id ~ '^[0-9]{1,9}$'), 0) + 1)::text FROM master_strukturunit")
        Dim master As DataTable = objdst.Tables("tbl_MstStrukturunit_Temp")
        If master IsNot Nothing Then
            Stamp(master, "strukturunit", id, username)
            ' The screen names the level and cost centre as the list view does.
            If master.Columns.Contains("strukturunitlevel_id") Then master.Columns("strukturunitlevel_id").ColumnName = "strukturlevel_id"
            If master.Columns.Contains("strukturunitcostcenter_id") Then master.Columns("strukturunitcostcenter_id").ColumnName = "costcenter_id"
            SaveTable(master, "master_strukturunit", "strukturunit_id")
        End If
        SaveLines(objdst.Tables("tbl_MstStrukturunitprop"), "master_strukturunitprop", "strukturunit_id", id, "strukturunitprop_line")
        SaveLines(objdst.Tables("tbl_MstStrukturunitApproval"), "master_strukturunitapprovalauth", "strukturunit_id", id, "strukturunitapprovalauth_line")
        ExecuteOrg("UPDATE master_strukturunit s SET strukturunit_path = COALESCE((SELECT p.strukturunit_path FROM master_strukturunit p WHERE p.strukturunit_id = s.strukturunit_parent AND p.strukturunit_id <> s.strukturunit_id), '') || rpad(s.strukturunit_id, 7) WHERE s.strukturunit_id = @p0", id)
        objdst = New DataSet
        Fill(objdst.Tables.Add("tbl_MstStrukturunit_Temp"), "SELECT * FROM adm03_MstStrukturunit_Select WHERE strukturunit_id = @p0", id)
        strukturunit_id = id
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstStrukturunit_DeleteRow(ByVal strukturunit_id As Integer) As Boolean
        ExecuteOrg("DELETE FROM master_strukturunitprop WHERE strukturunit_id = @p0; DELETE FROM master_strukturunitapprovalauth WHERE strukturunit_id = @p0; DELETE FROM master_strukturunit WHERE strukturunit_id = @p0", CStr(strukturunit_id))
        Return True
    End Function

    ''' <summary>The id to save under: the given one, or for "#Manual" (or none) the one the query makes.</summary>
    Private Shared Function NewId(ByVal id As String, ByVal nextId As String) As String
        If id <> "" AndAlso id <> "#Manual" Then Return id
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand(nextId, connection)
            Return CStr(command.ExecuteScalar())
        End Using
    End Function

    ''' <summary>A new row takes the id and its creator, an edited one its modifier.</summary>
    Private Shared Sub Stamp(ByVal table As DataTable, ByVal prefix As String, ByVal id As String, ByVal username As String)
        For Each row As DataRow In table.Rows
            If row.RowState = DataRowState.Added Then
                row(prefix & "_id") = id
                row(prefix & "_createby") = username
                row(prefix & "_createdate") = Now
            ElseIf row.RowState = DataRowState.Modified Then
                row(prefix & "_modifyby") = username
                row(prefix & "_modifydate") = Now
            End If
        Next
    End Sub

    ''' <summary>Saves detail rows keyed by (id, line): a new row takes the id, and the next line of ten where it has none.</summary>
    Private Shared Sub SaveLines(ByVal table As DataTable, ByVal name As String, ByVal idColumn As String, ByVal id As String, ByVal lineColumn As String)
        If table Is Nothing Then Return
        Dim line As Long
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand("SELECT COALESCE(max(" & lineColumn & "), 0) FROM " & name & " WHERE " & idColumn & " = @id", connection)
            command.Parameters.AddWithValue("@id", id)
            line = CLng(command.ExecuteScalar())
        End Using
        For Each row As DataRow In table.Rows
            If row.RowState <> DataRowState.Deleted AndAlso Not IsDBNull(row(lineColumn)) Then line = Math.Max(line, CLng(row(lineColumn)))
        Next
        For Each row As DataRow In table.Rows
            If row.RowState = DataRowState.Added Then
                row(idColumn) = id
                If IsDBNull(row(lineColumn)) OrElse CLng(row(lineColumn)) = 0 Then
                    line += 10
                    row(lineColumn) = line
                End If
            End If
        Next
        SaveTable(table, name, idColumn, lineColumn)
    End Sub

    ''' <summary>Appends the rows of sql (text values @p0, @p1 ...) to table.</summary>
    Private Shared Sub Fill(ByVal table As DataTable, ByVal sql As String, ParamArray values() As String)
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand(sql, connection), adapter As New NpgsqlDataAdapter(command)
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("@p" & i, If(values(i), ""))
            Next
            adapter.Fill(table)
        End Using
    End Sub

    Private Shared Sub ExecuteOrg(ByVal sql As String, ParamArray values() As String)
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand(sql, connection)
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("@p" & i, If(values(i), ""))
            Next
            command.ExecuteNonQuery()
        End Using
    End Sub
End Class
