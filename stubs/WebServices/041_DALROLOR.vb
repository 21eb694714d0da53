' Stand-in server side of part 041_DALROLOR (vendor proposals): its web methods on the tables
' transaksi_bidder, transaksi_bidderdetil and transaksi_bidderapproval.
Imports System.Web.Services
Imports Npgsql

Partial Public Class ws
    ''' <summary>
    ''' Saves the proposal header (tbl_TrnBidder_Temp) and its lines (tbl_TrnBidderdetil) by row
    ''' state; a new header gets its id, which goes to the lines too. The header comes back as saved
    ''' and, when lines were sent, all the proposal's lines as uiTrnBidder_OpenRowDetil loads them
    ''' (the screen empties its line table and merges these).
    ''' </summary>
    <WebMethod()>
    Public Function uiTrnBidder_Save(ByVal bidder_id As String, ByRef dataset As DataSet, ByVal username As String) As Boolean
        Dim header As DataTable = dataset.Tables("tbl_TrnBidder_Temp")
        Dim lines As DataTable = dataset.Tables("tbl_TrnBidderdetil")
        Dim result As New DataSet
        If header IsNot Nothing Then
            For Each row As DataRow In header.Rows
                If row.RowState = DataRowState.Added Then
                    row("bidder_createby") = username
                    row("bidder_createdate") = Now
                ElseIf row.RowState = DataRowState.Modified Then
                    row("bidder_modifyby") = username
                    row("bidder_modifydate") = Now
                End If
            Next
            header = SaveTable(header, "transaksi_bidder", "bidder_id")
            If header.Rows.Count > 0 Then bidder_id = header.Rows(0)("bidder_id").ToString.Trim
            result.Tables.Add(header)
        End If
        If lines IsNot Nothing Then
            For Each row As DataRow In lines.Rows
                If row.RowState = DataRowState.Added Then row("bidder_id") = bidder_id
            Next
            SaveTable(lines, "transaksi_bidderdetil", "bidder_id", "bidderdetil_line")
            Dim rows As DataSet = Nothing
            uiTrnBidder_OpenRowDetil(rows, bidder_id)
            result.Merge(rows)
        End If
        dataset = result
        Return True
    End Function

    <WebMethod()>
    Public Function uiTrnBidder_DeleteRow(ByVal bidder_id As String, ByVal username As String) As Boolean
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand( _
            "DELETE FROM transaksi_bidderdetil WHERE bidder_id = @id; DELETE FROM transaksi_bidderapproval WHERE bidder_id = @id; " & _
            "DELETE FROM transaksi_bidder WHERE bidder_id = @id", connection)
            command.Parameters.AddWithValue("@id", bidder_id)
            Return command.ExecuteNonQuery() > 0
        End Using
    End Function

    <WebMethod()>
    Public Function uiTrnBidder_OpenRowMaster(ByRef dataset As DataSet, ByVal bidder_id As String) As Boolean
        dataset = BidderTable("SELECT * FROM td03_TrnBidder_Select WHERE bidder_id = @id", bidder_id, "tbl_TrnBidder_Temp")
        Return True
    End Function

    <WebMethod()>
    Public Function uiTrnBidder_OpenRowDetil(ByRef dataset As DataSet, ByVal bidder_id As String) As Boolean
        dataset = BidderTable("SELECT * FROM transaksi_bidderdetil WHERE bidder_id = @id ORDER BY bidderdetil_line", bidder_id, "tbl_TrnBidderdetil")
        Return True
    End Function

    <WebMethod()>
    Public Function uiTrnBidder_OpenRowApproval(ByRef dataset As DataSet, ByVal bidder_id As String) As Boolean
        dataset = BidderTable("SELECT * FROM transaksi_bidderapproval WHERE bidder_id = @id ORDER BY bidderapproval_line", bidder_id, "tbl_TrnBidderapproval")
        Return True
    End Function

    ''' <summary>Commits (or takes back) the user's approval step of the proposal.</summary>
    <WebMethod()>
    Public Function Approved(ByVal bidder_id As String, ByVal username As String, ByVal approve As Boolean) As Boolean
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand( _
            "UPDATE transaksi_bidderapproval SET bidderapproval_iscommited = @value, bidderapproval_date = now() " & _
            "WHERE bidder_id = @id AND bidderapproval_username = @user", connection)
            command.Parameters.AddWithValue("@value", If(approve, 1, 0))
            command.Parameters.AddWithValue("@id", bidder_id)
            command.Parameters.AddWithValue("@user", username)
            Return command.ExecuteNonQuery() > 0
        End Using
    End Function

    <WebMethod()>
    Public Function Winnering(ByVal bidder_id As String, ByVal winner As Boolean) As Boolean
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand( _
            "UPDATE transaksi_bidder SET bidder_iswinner = @value WHERE bidder_id = @id", connection)
            command.Parameters.AddWithValue("@value", winner)
            command.Parameters.AddWithValue("@id", bidder_id)
            Return command.ExecuteNonQuery() > 0
        End Using
    End Function

    ''' <summary>The rows of sql (with @id) in a dataset, as table name.</summary>
    Private Shared Function BidderTable(ByVal sql As String, ByVal id As String, ByVal name As String) As DataSet
        Dim result As New DataSet
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand(sql, connection)
            command.Parameters.AddWithValue("@id", id)
            Using adapter As New NpgsqlDataAdapter(command)
                adapter.Fill(result, name)
            End Using
        End Using
        Return result
    End Function
End Class
