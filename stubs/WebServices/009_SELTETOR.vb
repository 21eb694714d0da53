' Stand-in server side of part 009_SELTETOR: the web methods of its partner screen (uiMstRekanan)
' and of its security screens (uiMstGroup, uiMstUser, uiMstUserProgram) on the core security tables
' and the part's own tables.
Imports System.Web.Services
Imports Npgsql

Partial Public Class ws
    ''' <summary>Fills table name of dataset (a new one) with the rows of sql, args as @p0, @p1 ...</summary>
    Private Shared Function SeltetorFill(ByRef dataset As DataSet, ByVal name As String, ByVal sql As String, ByVal ParamArray args() As Object) As Boolean
        dataset = New DataSet
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand(sql, connection)
            For i As Integer = 0 To args.Length - 1
                command.Parameters.AddWithValue("@p" & i, args(i))
            Next
            Using adapter As New NpgsqlDataAdapter(command)
                adapter.Fill(dataset, name)
            End Using
        End Using
        Return True
    End Function

    ''' <summary>Runs sql with args as @p0, @p1 ... and returns the first value (or Nothing).</summary>
    Private Shared Function SeltetorExec(ByVal connection As NpgsqlConnection, ByVal sql As String, ByVal ParamArray args() As Object) As Object
        Using command As New NpgsqlCommand(sql, connection)
            For i As Integer = 0 To args.Length - 1
                command.Parameters.AddWithValue("@p" & i, If(args(i), DBNull.Value))
            Next
            Return command.ExecuteScalar()
        End Using
    End Function

    Private Shared Function SeltetorTicked(ByVal row As DataRow, ByVal column As String) As Boolean
        Return Not IsDBNull(row(column)) AndAlso CBool(row(column))
    End Function

    ''' <summary>The changed rows of table name in dataset (none when it is absent).</summary>
    Private Shared Function SeltetorChanged(ByVal dataset As DataSet, ByVal name As String) As IEnumerable(Of DataRow)
        If dataset Is Nothing OrElse dataset.Tables(name) Is Nothing Then Return New DataRow() {}
        Return dataset.Tables(name).Rows.Cast(Of DataRow)().Where(Function(r) r.RowState = DataRowState.Modified OrElse r.RowState = DataRowState.Added).ToArray()
    End Function

    ' --- uiMstRekanan -------------------------------------------------------------------------

    <WebMethod()>
    Public Function uiMstRekanan_OpenRowMaster(ByRef dataset As DataSet, ByVal channel_id As String, ByVal rekanan_id As String) As Boolean
        Return SeltetorFill(dataset, "tbl_MstRekanan_Temp", "SELECT * FROM master_rekanan WHERE rekanan_id = @p0", rekanan_id)
    End Function

    <WebMethod()>
    Public Function uiMstRekanan_OpenRowDetil(ByRef dataset As DataSet, ByVal channel_id As String, ByVal rekanan_id As String) As Boolean
        Return SeltetorFill(dataset, "tbl_MstRekanancontact", "SELECT * FROM master_rekanancontact WHERE rekanan_id = @p0 ORDER BY rekanancontact_line", rekanan_id)
    End Function

    <WebMethod()>
    Public Function uiMstRekanan_OpenRowBank(ByRef dataset As DataSet, ByVal channel_id As String, ByVal rekanan_id As String) As Boolean
        Return SeltetorFill(dataset, "tbl_MstRekananbank", "SELECT * FROM master_rekananbank WHERE rekanan_id = @p0 ORDER BY rekananbank_line", rekanan_id)
    End Function

    ''' <summary>
    ''' Saves the partner ("tbl_MstRekanan_Temp", when sent) and its contact and bank lines: each
    ''' added line takes the partner's id, and a line number past the highest when it has none.
    ''' A new partner sent without an id takes the database's next one. Sends back the saved partner and its id.
    ''' </summary>
    <WebMethod()>
    Public Function uiMstRekanan_Save(ByRef rekanan_id As Object, ByRef objdst As DataSet) As Boolean
        Dim result As New DataSet
        Dim master As DataTable = objdst.Tables("tbl_MstRekanan_Temp")
        If master IsNot Nothing Then
            For Each row As DataRow In SeltetorChanged(objdst, "tbl_MstRekanan_Temp")
                If row.RowState = DataRowState.Added Then row("rekanan_create_date") = Now Else row("rekanan_modified_date") = Now
            Next
            Dim saved As DataTable = SaveTable(master, "master_rekanan", "rekanan_id")
            If saved.Rows.Count > 0 Then rekanan_id = saved.Rows(0)("rekanan_id")
            result.Tables.Add(saved)
        End If
        For Each detail In {"contact", "bank"}
            Dim table As DataTable = objdst.Tables("tbl_MstRekanan" & detail)
            If table Is Nothing Then Continue For
            Dim line As String = "rekanan" & detail & "_line"
            Dim last As Long
            Using connection As NpgsqlConnection = Connect()
                last = CLng(SeltetorExec(connection, "SELECT coalesce(max(" & line & "), 0) FROM master_rekanan" & detail & " WHERE rekanan_id = @p0", CStr(rekanan_id)))
            End Using
            For Each row As DataRow In SeltetorChanged(objdst, table.TableName)
                If row.RowState <> DataRowState.Added Then Continue For
                row("rekanan_id") = rekanan_id
                If IsDBNull(row(line)) Then
                    last = Math.Max(last, table.Rows.Cast(Of DataRow)().Where(Function(r) r.RowState <> DataRowState.Deleted AndAlso Not IsDBNull(r(line))).Select(Function(r) CLng(r(line))).DefaultIfEmpty(0).Max()) + 10
                    row(line) = last
                End If
            Next
            SaveTable(table, "master_rekanan" & detail, "rekanan_id", line)
        Next
        objdst = result
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstRekanan_DeleteRow(ByVal rekanan_id As String) As Boolean
        Using connection As NpgsqlConnection = Connect()
            SeltetorExec(connection, "DELETE FROM master_rekanancontact WHERE rekanan_id = @p0; DELETE FROM master_rekananbank WHERE rekanan_id = @p0; DELETE FROM master_rekanan WHERE rekanan_id = @p0", rekanan_id)
        End Using
        Return True
    End Function

    ' --- uiMstGroup ---------------------------------------------------------------------------

    <WebMethod()>
    Public Function uiMstGroup_OpenRowHeader(ByRef dataset As DataSet, ByVal group_id As Integer) As Boolean
        Return SeltetorFill(dataset, "tblGroupTemp", "SELECT group_id, group_name, group_description, group_isdisabled FROM master_group WHERE group_id = @p0", CLng(group_id))
    End Function

    ''' <summary>Every user, user_isselected where he belongs to the group.</summary>
    <WebMethod()>
    Public Function uiMstGroup_OpenRowUser(ByRef dataset As DataSet, ByVal group_id As Integer) As Boolean
        Return SeltetorFill(dataset, "tblGroupUser", "SELECT gu.username IS NOT NULL AS user_isselected, u.username, u.user_password, u.user_fullname, u.user_isdisabled, " &
            "u.user_default_channel_id, u.user_can_change_channel, u.user_can_browse_channel, u.systemuser FROM master_user u " &
            "LEFT JOIN master_groupuser gu ON gu.username = u.username AND gu.group_id = @p0 ORDER BY u.username", CLng(group_id))
    End Function

    ''' <summary>Every program, program_isselected where the group grants it.</summary>
    <WebMethod()>
    Public Function uiMstGroup_OpenRowProgram(ByRef dataset As DataSet, ByVal group_id As Integer) As Boolean
        Return SeltetorFill(dataset, "tblGroupProgram", "SELECT gp.program_id IS NOT NULL AS program_isselected, p.program_id, p.programtype_id, p.program_title, p.program_icon, " &
            "p.program_ns, p.program_dll, p.program_instance, p.program_creator, p.program_parameter, p.program_description, p.program_isdisabled " &
            "FROM master_program p LEFT JOIN master_groupprogram gp ON gp.program_id = p.program_id AND gp.group_id = @p0 ORDER BY p.program_id", CLng(group_id))
    End Function

    ''' <summary>
    ''' An added "tblGroupTemp" row is a new group under the id the user typed over the screen's
    ''' "#MANUAL", a modified one updates the group of its earlier id (a taken id is refused either way);
    ''' the users' and programs' edited fields are saved to their rows, then ticked users and
    ''' programs join the group, unticked ones leave it.
    ''' </summary>
    <WebMethod()>
    Public Function uiMstGroup_Program_Save(ByRef objdst As DataSet, ByVal group_id As String) As Boolean
        Dim id As Long
        Dim header = SeltetorChanged(objdst, "tblGroupTemp").FirstOrDefault()
        Using connection As NpgsqlConnection = Connect()
            If header IsNot Nothing AndAlso header.RowState = DataRowState.Added Then
                id = CLng(SeltetorExec(connection, "INSERT INTO master_group (group_id, group_name, group_description, group_isdisabled) VALUES (@p0, @p1, @p2, coalesce(@p3, false)) RETURNING group_id",
                                       CLng(header("group_id")), header("group_name"), header("group_description"), If(IsDBNull(header("group_isdisabled")), Nothing, CObj(CBool(header("group_isdisabled"))))))
            Else
                id = CLng(If(header IsNot Nothing, header("group_id"), group_id))
                If header IsNot Nothing Then SeltetorExec(connection, "UPDATE master_group SET group_id = @p0, group_name = @p1, group_description = @p2, group_isdisabled = @p3 WHERE group_id = @p4",
                                                          id, header("group_name"), header("group_description"), SeltetorTicked(header, "group_isdisabled"), CLng(header("group_id", DataRowVersion.Original)))
            End If
            If objdst.Tables("tblGroupUser") IsNot Nothing Then SaveTable(objdst.Tables("tblGroupUser"), "master_user", "username")
            If objdst.Tables("tblGroupProgram") IsNot Nothing Then SaveTable(objdst.Tables("tblGroupProgram"), "master_program", "program_id")
            For Each row As DataRow In SeltetorChanged(objdst, "tblGroupUser")
                SeltetorExec(connection, If(SeltetorTicked(row, "user_isselected"), "INSERT INTO master_groupuser VALUES (@p0, @p1) ON CONFLICT DO NOTHING",
                                            "DELETE FROM master_groupuser WHERE group_id = @p0 AND username = @p1"), id, CStr(row("username")))
            Next
            For Each row As DataRow In SeltetorChanged(objdst, "tblGroupProgram")
                SeltetorExec(connection, If(SeltetorTicked(row, "program_isselected"), "INSERT INTO master_groupprogram VALUES (@p0, @p1) ON CONFLICT DO NOTHING",
                                            "DELETE FROM master_groupprogram WHERE group_id = @p0 AND program_id = @p1"), id, CLng(row("program_id")))
            Next
        End Using
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstGroup_DeleteRow(ByVal group_id As String) As Boolean
        Using connection As NpgsqlConnection = Connect()
            SeltetorExec(connection, "DELETE FROM master_userprogram WHERE group_id = @p0; DELETE FROM master_groupprogram WHERE group_id = @p0; " &
                         "DELETE FROM master_groupuser WHERE group_id = @p0; DELETE FROM master_group WHERE group_id = @p0", CLng(group_id))
        End Using
        Return True
    End Function

    ' --- uiMstUser, uiMstUserProgram -----------------------------------------------------------

    <WebMethod()>
    Public Function uiMstUser_OpenRowHeader(ByRef dataset As DataSet, ByVal username As String) As Boolean
        Return SeltetorFill(dataset, "tblUserTemp", "SELECT * FROM master_user WHERE username = @p0", username)
    End Function

    <WebMethod()>
    Public Function uiMstUser_OpenRowGroup(ByRef dataset As DataSet, ByVal username As String) As Boolean
        Return SeltetorFill(dataset, "tblUserGroup", "SELECT gu.group_id IS NOT NULL AS selected, g.group_id, g.group_name, g.group_description, g.group_isdisabled " &
            "FROM master_group g LEFT JOIN master_groupuser gu ON gu.group_id = g.group_id AND gu.username = @p0 ORDER BY g.group_id", username)
    End Function

    <WebMethod()>
    Public Function uiMstUser_OpenRowRegion(ByRef dataset As DataSet, ByVal username As String) As Boolean
        Return SeltetorUserLinks(dataset, "tblUserRegion", "region", username)
    End Function

    <WebMethod()>
    Public Function uiMstUser_OpenRowBranch(ByRef dataset As DataSet, ByVal username As String) As Boolean
        Return SeltetorUserLinks(dataset, "tblUserBranch", "branch", username)
    End Function

    <WebMethod()>
    Public Function uiMstUser_OpenRowStrukturunit(ByRef dataset As DataSet, ByVal username As String) As Boolean
        Return SeltetorUserLinks(dataset, "tblUserStrukturunit", "strukturunit", username)
    End Function

    ''' <summary>Every region/branch/unit (kind), selected and userX_isdefault from the user's links.</summary>
    Private Shared Function SeltetorUserLinks(ByRef dataset As DataSet, ByVal name As String, ByVal kind As String, ByVal username As String) As Boolean
        Return SeltetorFill(dataset, name, String.Format("SELECT l.username IS NOT NULL AS selected, m.{0}_id, m.{0}_name, m.{0}_isdisabled, coalesce(l.user{0}_isdefault, false) AS user{0}_isdefault " &
            "FROM master_{0} m LEFT JOIN master_user{0} l ON l.{0}_id = m.{0}_id AND l.username = @p0 ORDER BY m.{0}_id", kind), username)
    End Function

    ''' <summary>The programs the group grants, selected where the user holds them within it.</summary>
    <WebMethod()>
    Public Function uiMstUser_OpenRowProgram(ByRef dataset As DataSet, ByVal username As String, ByVal group_id As Integer) As Boolean
        Return SeltetorFill(dataset, "tblUserProgram", "SELECT up.program_id IS NOT NULL AS selected, p.program_id, p.program_title, p.program_description, p.program_isdisabled " &
            "FROM master_groupprogram gp JOIN master_program p ON p.program_id = gp.program_id " &
            "LEFT JOIN master_userprogram up ON up.program_id = gp.program_id AND up.group_id = gp.group_id AND up.username = @p0 " &
            "WHERE gp.group_id = @p1 ORDER BY p.program_id", username, CLng(group_id))
    End Function

    ''' <summary>
    ''' Saves the user ("tblUserTemp", password as sent) and his ticks: groups joined or left,
    ''' regions, branches and units linked (with their default flag) or unlinked.
    ''' </summary>
    <WebMethod()>
    Public Function uiMstUser_Save(ByRef objdst As DataSet, ByVal username As String) As Boolean
        If objdst.Tables("tblUserTemp") IsNot Nothing Then SaveTable(objdst.Tables("tblUserTemp"), "master_user", "username")
        Using connection As NpgsqlConnection = Connect()
            For Each row As DataRow In SeltetorChanged(objdst, "tblUserGroup")
                SeltetorExec(connection, If(SeltetorTicked(row, "selected"), "INSERT INTO master_groupuser VALUES (@p0, @p1) ON CONFLICT DO NOTHING",
                                            "DELETE FROM master_groupuser WHERE group_id = @p0 AND username = @p1"), CLng(row("group_id")), username)
            Next
            For Each kind In {"region", "branch", "strukturunit"}
                For Each row As DataRow In SeltetorChanged(objdst, "tblUser" & StrConv(kind, VbStrConv.ProperCase))
                    SeltetorExec(connection, If(SeltetorTicked(row, "selected"),
                        String.Format("INSERT INTO master_user{0} VALUES (@p0, @p1, @p2) ON CONFLICT (username, {0}_id) DO UPDATE SET user{0}_isdefault = @p2", kind),
                        String.Format("DELETE FROM master_user{0} WHERE username = @p0 AND {0}_id = @p1", kind)),
                        username, CStr(row(kind & "_id")), SeltetorTicked(row, "user" & kind & "_isdefault"))
                Next
            Next
        End Using
        Return True
    End Function

    ''' <summary>Ticked programs are granted to the user within the group, unticked ones revoked.</summary>
    <WebMethod()>
    Public Function uiMstUserProgram_Save(ByRef objdst As DataSet, ByVal username As String, ByVal group_id As Integer) As Boolean
        Using connection As NpgsqlConnection = Connect()
            For Each row As DataRow In SeltetorChanged(objdst, "tblUserProgram")
                SeltetorExec(connection, If(SeltetorTicked(row, "selected"), "INSERT INTO master_userprogram VALUES (@p0, @p1, @p2) ON CONFLICT DO NOTHING",
                                            "DELETE FROM master_userprogram WHERE username = @p0 AND group_id = @p1 AND program_id = @p2"), username, CLng(group_id), CLng(row("program_id")))
            Next
        End Using
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstUser_DeleteRow(ByVal username As String) As Boolean
        Using connection As NpgsqlConnection = Connect()
            SeltetorExec(connection, "DELETE FROM master_userprogram WHERE username = @p0; DELETE FROM master_groupuser WHERE username = @p0; " &
                         "DELETE FROM master_userregion WHERE username = @p0; DELETE FROM master_userbranch WHERE username = @p0; " &
                         "DELETE FROM master_userstrukturunit WHERE username = @p0; DELETE FROM master_user WHERE username = @p0", username)
        End Using
        Return True
    End Function
End Class
