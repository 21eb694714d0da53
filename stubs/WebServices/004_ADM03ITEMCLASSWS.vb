' Stand-in server side of part 004_ADM03ITEMCLASSWS (uiMstIteminventory, uiMstIteminventorygroup,
' uiMstIteminventorysubgroup): their web methods on the master_iteminventory* tables.
Imports System.Web.Services
Imports Npgsql

Partial Public Class ws
    ''' <summary>A new DataSet holding table name: the rows of sql with @id = id (and @user = user).</summary>
    Private Shared Function LoadItemTable(ByVal name As String, ByVal sql As String, ByVal id As String, Optional ByVal user As String = "") As DataSet
        Dim dataset As New DataSet
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand(sql, connection)
            command.Parameters.AddWithValue("@id", If(id, ""))
            command.Parameters.AddWithValue("@user", If(user, ""))
            Using adapter As New NpgsqlDataAdapter(command)
                adapter.Fill(dataset, name)
            End Using
        End Using
        Return dataset
    End Function

    ''' <summary>Gives the Added rows of a detail table the master id and, where the line is 0 or empty, the next line.</summary>
    Private Shared Sub SetDetailKeys(ByVal table As DataTable, ByVal dbTable As String, ByVal idColumn As String, ByVal id As Object, ByVal lineColumn As String)
        Dim line As Long = 0
        If lineColumn IsNot Nothing Then
            Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand("SELECT coalesce(max(" & lineColumn & "), 0) FROM " & dbTable & " WHERE " & idColumn & " = @id", connection)
                command.Parameters.AddWithValue("@id", CStr(id))
                line = CLng(command.ExecuteScalar())
            End Using
        End If
        For Each row As DataRow In table.Rows
            If row.RowState = DataRowState.Added Then
                row(idColumn) = id
                If lineColumn IsNot Nothing AndAlso (IsDBNull(row(lineColumn)) OrElse CLng(row(lineColumn)) = 0) Then
                    line += 10
                    row(lineColumn) = line
                End If
            End If
        Next
    End Sub

    ''' <summary>Runs sql with values as @p0, @p1 ...; the number of rows it touched.</summary>
    Private Shared Function ExecuteItemSql(ByVal sql As String, ParamArray values() As Object) As Integer
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand(sql, connection)
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return command.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>A renamed subgroup (a Modified row of subgroups) carries the items and subgroups that name it.</summary>
    Private Shared Sub CarrySubgroupRenames(ByVal subgroups As DataTable)
        For Each row As DataRow In subgroups.Rows
            If row.RowState <> DataRowState.Modified Then Continue For
            ExecuteItemSql("UPDATE master_iteminventory SET iteminventorysubgroup_id = @p1 WHERE iteminventorysubgroup_id = @p0", row("iteminventorysubgroup_id", DataRowVersion.Original), row("iteminventorysubgroup_id"))
            ExecuteItemSql("UPDATE master_iteminventorysubgroup SET iteminventorysubgroup_parent = @p1 WHERE iteminventorysubgroup_parent = @p0", row("iteminventorysubgroup_id", DataRowVersion.Original), row("iteminventorysubgroup_id"))
        Next
    End Sub

    ' ---- item ----
    <WebMethod()>
    Public Function uiMstIteminventory_OpenRowMaster(ByRef dataset As DataSet, ByVal channel_id As String, ByVal iteminventory_id As String) As Boolean
        dataset = LoadItemTable("tbl_MstIteminventory_Temp", "SELECT * FROM master_iteminventory WHERE iteminventory_id = @id", iteminventory_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstIteminventory_OpenRowDetil(ByRef dataset As DataSet, ByVal channel_id As String, ByVal iteminventory_id As String) As Boolean
        dataset = LoadItemTable("tbl_MstIteminventoryprop", "SELECT * FROM master_iteminventoryprop WHERE iteminventory_id = @id ORDER BY iteminventoryprop_line", iteminventory_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstIteminventory_OpenRowPrice(ByRef dataset As DataSet, ByVal channel_id As String, ByVal iteminventory_id As String) As Boolean
        dataset = LoadItemTable("tbl_MstIteminventoryruleprice", "SELECT * FROM master_iteminventoryruleprice WHERE iteminventory_id = @id ORDER BY iteminventoryruleprice_line", iteminventory_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstIteminventory_OpenRowDisc(ByRef dataset As DataSet, ByVal channel_id As String, ByVal iteminventory_id As String) As Boolean
        dataset = LoadItemTable("tbl_MstIteminventoryruledisc", "SELECT * FROM master_iteminventoryruledisc WHERE iteminventory_id = @id ORDER BY iteminventoryruledisc_line", iteminventory_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstIteminventory_OpenRowBuffer(ByRef dataset As DataSet, ByVal channel_id As String, ByVal iteminventory_id As String) As Boolean
        dataset = LoadItemTable("tbl_MstIteminventorybuffer", "SELECT * FROM master_iteminventorybuffer WHERE iteminventory_id = @id ORDER BY iteminventorybuffer_line", iteminventory_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstIteminventory_OpenRowSaldo(ByRef dataset As DataSet, ByVal channel_id As String, ByVal iteminventory_id As String) As Boolean
        dataset = LoadItemTable("tbl_MstIteminventoryBeginBalance", "SELECT * FROM master_iteminventorybeginbalance WHERE iteminventory_id = @id", iteminventory_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstIteminventory_OpenRowComp(ByRef dataset As DataSet, ByVal channel_id As String, ByVal iteminventory_id As String) As Boolean
        dataset = LoadItemTable("tbl_MstIteminventoryassembly", "SELECT * FROM master_iteminventoryassembly WHERE iteminventory_id = @id ORDER BY iteminventory_line", iteminventory_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstIteminventory_OpenRowCost(ByRef dataset As DataSet, ByVal channel_id As String, ByVal iteminventory_id As String) As Boolean
        dataset = LoadItemTable("tbl_MstIteminventorycost", "SELECT * FROM master_iteminventorycost WHERE iteminventory_id = @id ORDER BY iteminventorycost_line", iteminventory_id)
        Return True
    End Function

    ''' <summary>
    ''' Saves the item and the detail tables sent, each under its screen name; returns the saved item and all its rows of each detail table sent.
    ''' A new item takes the next id of its group (the group id and four digits) and the channel passed;
    ''' the id goes back in iteminventory_id.
    ''' </summary>
    <WebMethod()>
    Public Function uiMstIteminventory_Save(ByRef iteminventory_id As Object, ByRef objdst As DataSet, ByVal channel_id As String, ByVal username As String) As Boolean
        Dim result As New DataSet
        Dim id As Object = iteminventory_id
        Dim master As DataTable = objdst.Tables("tbl_MstIteminventory_Temp")
        If master IsNot Nothing Then
            For Each row As DataRow In master.Rows
                If row.RowState <> DataRowState.Added Then Continue For
                Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand("SELECT @g || lpad((coalesce(max(substr(iteminventory_id, length(@g) + 1)::int), 0) + 1)::text, 4, '0') " &
                        "FROM master_iteminventory WHERE left(iteminventory_id, length(@g)) = @g AND substr(iteminventory_id, length(@g) + 1) ~ '^[0-9]+$'", connection)
                    command.Parameters.AddWithValue("@g", CStr(row("iteminventorygroup_id")).Trim)
                    id = CStr(command.ExecuteScalar())
                End Using
                row("iteminventory_id") = id
                row("channel_id") = channel_id
            Next
            StampAudit(master, "iteminventory", username)
            result.Tables.Add(SaveTable(master, "master_iteminventory", "iteminventory_id"))
        End If
        For Each detail In {({"tbl_MstIteminventoryprop", "master_iteminventoryprop", "iteminventoryprop_line"}),
                            ({"tbl_MstIteminventoryruleprice", "master_iteminventoryruleprice", "iteminventoryruleprice_line"}),
                            ({"tbl_MstIteminventoryruledisc", "master_iteminventoryruledisc", "iteminventoryruledisc_line"}),
                            ({"tbl_MstIteminventorybuffer", "master_iteminventorybuffer", "iteminventorybuffer_line"}),
                            ({"tbl_MstIteminventoryassembly", "master_iteminventoryassembly", "iteminventory_line"})}
            Dim table As DataTable = objdst.Tables(detail(0))
            If table Is Nothing Then Continue For
            SetDetailKeys(table, detail(1), "iteminventory_id", id, detail(2))
            If detail(1) = "master_iteminventoryassembly" Then StampAudit(table, "iteminventory", username)
            SaveTable(table, detail(1), "iteminventory_id", detail(2))
            result.Merge(LoadItemTable(detail(0), "SELECT * FROM " & detail(1) & " WHERE iteminventory_id = @id ORDER BY " & detail(2), CStr(id)))
        Next
        Dim balance As DataTable = objdst.Tables("tbl_MstIteminventoryBeginBalance")
        If balance IsNot Nothing Then
            SetDetailKeys(balance, "master_iteminventorybeginbalance", "iteminventory_id", id, Nothing)
            SaveTable(balance, "master_iteminventorybeginbalance", "iteminventory_id", "region_id", "branch_id", "strukturunit_id")
            result.Merge(LoadItemTable("tbl_MstIteminventoryBeginBalance", "SELECT * FROM master_iteminventorybeginbalance WHERE iteminventory_id = @id", CStr(id)))
        End If
        objdst = result
        iteminventory_id = id
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstIteminventory_DeleteRow(ByVal iteminventory_id As String) As Boolean
        For Each detail In {"prop", "ruleprice", "ruledisc", "buffer", "beginbalance", "assembly", "cost"}
            ExecuteItemSql("DELETE FROM master_iteminventory" & detail & " WHERE iteminventory_id = @p0", iteminventory_id)
        Next
        Return ExecuteItemSql("DELETE FROM master_iteminventory WHERE iteminventory_id = @p0", iteminventory_id) > 0
    End Function

    ' ---- group ----
    <WebMethod()>
    Public Function uiMstIteminventorygroup_OpenRowMaster(ByRef dataset As DataSet, ByVal channel_id As String, ByVal iteminventorygroup_id As String) As Boolean
        dataset = LoadItemTable("tbl_MstIteminventorygroup_Temp", "SELECT * FROM master_iteminventorygroup WHERE iteminventorygroup_id = @id", iteminventorygroup_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstIteminventorygroup_OpenRowDetil(ByRef dataset As DataSet, ByVal channel_id As String, ByVal iteminventorygroup_id As String) As Boolean
        dataset = LoadItemTable("tbl_MstIteminventorysubgroup", "SELECT * FROM master_iteminventorysubgroup WHERE iteminventorygroup_id = @id ORDER BY iteminventorysubgroup_line", iteminventorygroup_id)
        Return True
    End Function

    ''' <summary>Every region, ticked where the group (id "0" = a new one) is granted to it, with the user's name.</summary>
    <WebMethod()>
    Public Function uiMstIteminventorygroup_OpenRowRegionUser(ByRef dataset As DataSet, ByVal channel_id As String, ByVal iteminventorygroup_id As String, ByVal criteria As String, ByVal UserName As String) As Boolean
        dataset = LoadItemTable("tbl_MstIteminventorygroup_RegionUser",
            "SELECT g.region_id IS NOT NULL AS iteminventorygroupregion_selected, coalesce(g.iteminventorygroupregion_default, false) AS iteminventorygroupregion_default, " &
            "r.region_id, r.region_name, r.region_nameshort, r.region_isdisabled, r.region_pic, r.region_isgroup, r.strukturunit_id, r.region_extid, " &
            "@id::bpchar AS iteminventorygroup_id, @user::varchar AS username FROM master_region r " &
            "LEFT JOIN master_iteminventorygroupregion g ON g.region_id = r.region_id AND g.iteminventorygroup_id = @id ORDER BY r.region_id", iteminventorygroup_id, UserName)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstIteminventorygroup_OpenRowTransaksi(ByRef dataset As DataSet, ByVal channel_id As String, ByVal iteminventorygroup_id As String, ByVal criteria As String) As Boolean
        dataset = LoadItemTable("tbl_MstIteminventorygroup_Transaksi",
            "SELECT g.transaksi_id IS NOT NULL AS selected, @id::bpchar AS iteminventorygroup_id, t.transaksi_id, t.transaksi_name, t.transaksitype_id, t.transaksi_isdisabled " &
            "FROM master_transaksi t LEFT JOIN master_iteminventorygrouptransaksi g ON g.transaksi_id = t.transaksi_id AND g.iteminventorygroup_id = @id ORDER BY t.transaksi_id", iteminventorygroup_id)
        Return True
    End Function

    ''' <summary>
    ''' Saves the group, its subgroups and its ticked regions (with their default flag) and transactions; returns the saved group
    ''' and, for each detail table sent, all the group's rows as the open methods load them (the screen
    ''' empties its tables and merges these).
    ''' </summary>
    <WebMethod()>
    Public Function uiMstIteminventorygroup_Save(ByRef iteminventorygroup_id As Object, ByRef objdst As DataSet, ByVal channel_id As String, ByVal UserName As String) As Boolean
        Dim result As New DataSet
        Dim id As String = CStr(iteminventorygroup_id)
        Dim master As DataTable = objdst.Tables("tbl_MstIteminventorygroup_Temp")
        If master IsNot Nothing Then
            StampAudit(master, "iteminventorygroup", UserName)
            result.Tables.Add(SaveTable(master, "master_iteminventorygroup", "iteminventorygroup_id"))
        End If
        Dim subgroups As DataTable = objdst.Tables("tbl_MstIteminventorysubgroup")
        If subgroups IsNot Nothing Then
            SetDetailKeys(subgroups, "master_iteminventorysubgroup", "iteminventorygroup_id", id, Nothing)
            StampAudit(subgroups, "iteminventorysubgroup", UserName)
            SaveTable(subgroups, "master_iteminventorysubgroup", "iteminventorysubgroup_id")
            CarrySubgroupRenames(subgroups)
            Dim rows As DataSet = Nothing
            uiMstIteminventorygroup_OpenRowDetil(rows, channel_id, id)
            result.Merge(rows)
        End If
        For Each link In {({"tbl_MstIteminventorygroup_RegionUser", "master_iteminventorygroupregion", "region_id", "iteminventorygroupregion_selected"}),
                          ({"tbl_MstIteminventorygroup_Transaksi", "master_iteminventorygrouptransaksi", "transaksi_id", "selected"})}
            Dim table As DataTable = objdst.Tables(link(0))
            If table Is Nothing Then Continue For
            For Each row As DataRow In table.Rows
                If row.RowState = DataRowState.Deleted Then Continue For
                ExecuteItemSql("DELETE FROM " & link(1) & " WHERE iteminventorygroup_id = @p0 AND " & link(2) & " = @p1", id, CStr(row(link(2))))
                If Not IsDBNull(row(link(3))) AndAlso CBool(row(link(3))) Then
                    ExecuteItemSql("INSERT INTO " & link(1) & " (iteminventorygroup_id, " & link(2) & ") VALUES (@p0, @p1)", id, CStr(row(link(2))))
                    If table.Columns.Contains("iteminventorygroupregion_default") AndAlso Not IsDBNull(row("iteminventorygroupregion_default")) Then
                        ExecuteItemSql("UPDATE master_iteminventorygroupregion SET iteminventorygroupregion_default = @p2 WHERE iteminventorygroup_id = @p0 AND region_id = @p1", id, CStr(row(link(2))), CBool(row("iteminventorygroupregion_default")))
                    End If
                End If
            Next
            Dim rows As DataSet = Nothing
            If link(0) = "tbl_MstIteminventorygroup_RegionUser" Then
                uiMstIteminventorygroup_OpenRowRegionUser(rows, channel_id, id, "", UserName)
            Else
                uiMstIteminventorygroup_OpenRowTransaksi(rows, channel_id, id, "")
            End If
            result.Merge(rows)
        Next
        objdst = result
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstIteminventorygroup_DeleteRow(ByVal iteminventorygroup_id As String) As Boolean
        ExecuteItemSql("DELETE FROM master_iteminventorygroupregion WHERE iteminventorygroup_id = @p0", iteminventorygroup_id)
        ExecuteItemSql("DELETE FROM master_iteminventorygrouptransaksi WHERE iteminventorygroup_id = @p0", iteminventorygroup_id)
        ExecuteItemSql("DELETE FROM master_iteminventorysubgroup WHERE iteminventorygroup_id = @p0", iteminventorygroup_id)
        Return ExecuteItemSql("DELETE FROM master_iteminventorygroup WHERE iteminventorygroup_id = @p0", iteminventorygroup_id) > 0
    End Function

    ' ---- subgroup ----
    <WebMethod()>
    Public Function uiMstIteminventorysubgroup_OpenRowMaster(ByRef dataset As DataSet, ByVal channel_id As String, ByVal iteminventorysubgroup_id As String) As Boolean
        dataset = LoadItemTable("tbl_MstIteminventorysubgroup_Temp", "SELECT * FROM master_iteminventorysubgroup WHERE iteminventorysubgroup_id = @id", iteminventorysubgroup_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstIteminventorysubgroup_Save(ByRef iteminventorysubgroup_id As Object, ByRef objdst As DataSet, ByVal channel_id As String, ByVal UserName As String) As Boolean
        Dim table As DataTable = objdst.Tables("tbl_MstIteminventorysubgroup_Temp")
        StampAudit(table, "iteminventorysubgroup", UserName)
        objdst = New DataSet
        objdst.Tables.Add(SaveTable(table, "master_iteminventorysubgroup", "iteminventorysubgroup_id"))
        CarrySubgroupRenames(table)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstIteminventorysubgroup_DeleteRow(ByVal iteminventorysubgroup_id As String, ByVal iteminventorysubgroup_line As Integer, ByVal region_id As String, ByVal iteminventorytype_id As String, ByVal iteimnventortysubtype_id As String, ByVal iteminventorygroup_id As String) As Boolean
        Return ExecuteItemSql("DELETE FROM master_iteminventorysubgroup WHERE iteminventorysubgroup_id = @p0", iteminventorysubgroup_id) > 0
    End Function
End Class
