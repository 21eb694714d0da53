' Stand-in for the suite's ASMX web service, the server behind the parts' SoapHttpClientProtocol
' proxies. One class, ws, split in partial files (NNN_NAME.vb holds a part's own methods). This base
' file holds the generic methods every proxy declares, each taking the superset of the proxies'
' parameters, and helpers for the method files: FillTable (a database view or function into a
' DataTable), SaveTable (a DataTable's changes into a table) and Spell (column names spelt as
' the screens' tables spell them). The database is PostgreSQL.
Imports System.Globalization
Imports System.IO
Imports System.Web.Services
Imports Npgsql
Imports NpgsqlTypes

<WebService(Namespace:="http://tempuri.org/")>
Partial Public Class ws
    Inherits WebService

    <WebMethod()>
    Public Function HelloWorld() As String
        Return "Hello World"
    End Function

    <WebMethod()>
    Public Function DataFill(ByRef dataset As DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByRef slength As Double) As Boolean
        slength = TableSize(FillTable(Target(dataset), procedure, criteria))
        Return True
    End Function

    <WebMethod()>
    Public Function DataFillPage(ByRef dataset As DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        FillTable(Target(dataset), procedure, criteria, currpage, page)
        Return True
    End Function

    <WebMethod()>
    Public Function DataFillLimit(ByRef dataset As DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        FillTable(Target(dataset), procedure, criteria, limit:=limit)
        Return True
    End Function

    <WebMethod()>
    Public Function DataFillUserParam(ByRef dataset As DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByRef slength As Double, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        slength = TableSize(FillTable(Target(dataset), procedure, criteria, args:={user}))
        Return True
    End Function

    ''' <summary>The caller's first table, kept with its name and rows; a new "datatable" when it sent none.</summary>
    Private Shared Function Target(ByRef dataset As DataSet) As DataTable
        If dataset Is Nothing Then dataset = New DataSet
        If dataset.Tables.Count = 0 Then dataset.Tables.Add("datatable")
        Return dataset.Tables(0)
    End Function

    ''' <summary>The table's length as XML under the name "DataTable", as the clients' cache compares it.</summary>
    Private Shared Function TableSize(ByVal table As DataTable) As Double
        Dim name As String = table.TableName
        Using stream As New MemoryStream
            table.TableName = "DataTable"
            table.WriteXml(stream)
            table.TableName = name
            Return stream.Length
        End Using
    End Function

    Friend Shared Function Connect() As NpgsqlConnection
        Dim connection As New NpgsqlConnection(Host.ConnectionString)
        connection.Open()
        Return connection
    End Function

    ''' <summary>
    ''' Appends to table the rows of the database object named procedure: where a function of that
    ''' name exists, SELECT * FROM procedure(args..., criteria) with the values as parameters; else
    ''' SELECT * FROM procedure WHERE criteria, the criteria SQL kept as given (empty = no WHERE).
    ''' pageSize > 0 returns page currpage (1-based; 0 counts as 1) and a column "rows" holding the
    ''' total row count; limit > 0 returns at most limit rows.
    ''' </summary>
    Friend Shared Function FillTable(ByVal table As DataTable, ByVal procedure As String, ByVal criteria As String, Optional ByVal currpage As Integer = 0, Optional ByVal pageSize As Integer = 0, Optional ByVal limit As Integer = 0, Optional ByVal args As Object() = Nothing) As DataTable
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand("SELECT to_regproc(@name) IS NOT NULL", connection)
            command.Parameters.AddWithValue("@name", procedure)
            Dim isFunction As Boolean = CBool(command.ExecuteScalar())
            command.Parameters.Clear()
            Dim source As String = procedure
            If isFunction Then
                source &= "(" & String.Join(", ", From value In If(args, New Object() {}).Concat({If(criteria, "")}) Select AddValue(command, value)) & ")"
            ElseIf Not String.IsNullOrWhiteSpace(criteria) Then
                source &= " WHERE " & criteria
            End If
            If pageSize > 0 Then
                command.CommandText = "SELECT *, count(*) OVER () AS rows FROM " & source & " LIMIT @size OFFSET @skip"
                command.Parameters.AddWithValue("@size", pageSize)
                command.Parameters.AddWithValue("@skip", (Math.Max(currpage, 1) - 1) * pageSize)
            ElseIf limit > 0 Then
                command.CommandText = "SELECT * FROM " & source & " LIMIT @limit"
                command.Parameters.AddWithValue("@limit", limit)
            Else
                command.CommandText = "SELECT * FROM " & source
            End If
            Using adapter As New NpgsqlDataAdapter(command)
                adapter.Fill(table)
            End Using
        End Using
        Return table
    End Function

    ''' <summary>
    ''' Spells each column of table that begins with one of prefixes (in any case) as the prefix is
    ''' spelt: SQL Server gave the names as its tables spell them, PostgreSQL gives them in lower case,
    ''' and a screen's Merge keeps columns apart that differ in case only.
    ''' </summary>
    Friend Shared Sub Spell(ByVal table As DataTable, ByVal ParamArray prefixes() As String)
        For Each column As DataColumn In table.Columns
            For Each prefix As String In prefixes
                If column.ColumnName.StartsWith(prefix, StringComparison.OrdinalIgnoreCase) Then column.ColumnName = prefix & column.ColumnName.Substring(prefix.Length)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Sets prefix_createby/_createdate on added rows and prefix_modifyby/_modifydate on modified ones; a row only
    ''' marked modified (sent with no earlier values) stays so, and SaveTable writes all its columns but the keys and creation stamps.
    ''' </summary>
    Friend Shared Sub StampAudit(ByVal table As DataTable, ByVal prefix As String, ByVal username As String)
        If table Is Nothing Then Return
        For Each row As DataRow In table.Rows
            If row.RowState = DataRowState.Added Then
                row(prefix & "_createby") = username
                row(prefix & "_createdate") = Now
            ElseIf row.RowState = DataRowState.Modified Then
                Dim marked As Boolean = table.Columns.Cast(Of DataColumn).All(Function(c) Equals(row(c, DataRowVersion.Original), row(c)))
                row(prefix & "_modifyby") = username
                row(prefix & "_modifydate") = Now
                If marked Then row.AcceptChanges() : row.SetModified()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Applies the added, modified and deleted rows of table to the database table name, matched on
    ''' the key columns (original values), in one transaction. Columns the database table lacks are
    ''' skipped; on insert a column with a database default (serial, identity) is left to it when the
    ''' row holds DBNull there, or, for a key, also "" or 0. An update sets the columns the row changed, keys
    ''' included (all but the keys for a row only marked modified), and never the creation stamps. Returns a table of the same name and columns holding the inserted
    ''' and updated rows as the database saved them.
    ''' </summary>
    Friend Shared Function SaveTable(ByVal table As DataTable, ByVal name As String, ByVal ParamArray keys() As String) As DataTable
        Dim saved As DataTable = table.Clone()
        Using connection As NpgsqlConnection = Connect(), transaction As NpgsqlTransaction = connection.BeginTransaction()
            ' Column name -> whether the database fills it by default.
            Dim columns As New Dictionary(Of String, Boolean)(StringComparer.OrdinalIgnoreCase)
            Using command As New NpgsqlCommand("SELECT attname::text, atthasdef OR attidentity <> '' FROM pg_attribute WHERE attrelid = to_regclass(@name) AND attnum > 0 AND NOT attisdropped", connection, transaction)
                command.Parameters.AddWithValue("@name", name)
                Using reader As NpgsqlDataReader = command.ExecuteReader()
                    While reader.Read()
                        columns(reader.GetString(0)) = reader.GetBoolean(1)
                    End While
                End Using
            End Using
            Dim common As List(Of DataColumn) = (From c As DataColumn In table.Columns Where columns.ContainsKey(c.ColumnName)).ToList()
            Dim isKey = Function(c As DataColumn) keys.Contains(c.ColumnName, StringComparer.OrdinalIgnoreCase)
            Dim isCreate = Function(c As DataColumn) c.ColumnName.EndsWith("createby", StringComparison.OrdinalIgnoreCase) OrElse c.ColumnName.EndsWith("createdate", StringComparison.OrdinalIgnoreCase)
            For Each row As DataRow In table.Rows
                Using command As New NpgsqlCommand("", connection, transaction)
                    Select Case row.RowState
                        Case DataRowState.Deleted
                            command.CommandText = "DELETE FROM " & name & " WHERE " & KeyCondition(command, row, keys)
                            command.ExecuteNonQuery()
                            Continue For
                        Case DataRowState.Added
                            Dim insert = (From c In common Where Not (columns(c.ColumnName) AndAlso IsBlank(row(c), isKey(c)))).ToList()
                            command.CommandText = "INSERT INTO " & name & If(insert.Count = 0, " DEFAULT VALUES", _
                                " (" & String.Join(", ", From c In insert Select c.ColumnName) & ") VALUES (" & _
                                String.Join(", ", From c In insert Select AddValue(command, row(c))) & ")") & " RETURNING *"
                        Case DataRowState.Modified
                            Dim changed = (From c In common Where Not isCreate(c) AndAlso Not Equals(row(c, DataRowVersion.Original), row(c))).ToList()
                            If changed.Count = 0 Then changed = (From c In common Where Not isKey(c) AndAlso Not isCreate(c)).ToList()
                            command.CommandText = "UPDATE " & name & " SET " & _
                                String.Join(", ", From c In changed Select c.ColumnName & " = " & AddValue(command, row(c))) & _
                                " WHERE " & KeyCondition(command, row, keys) & " RETURNING *"
                        Case Else
                            Continue For
                    End Select
                    Dim result As DataRow = saved.Rows.Add(row.ItemArray)
                    Using reader As NpgsqlDataReader = command.ExecuteReader()
                        If reader.Read() Then
                            For i As Integer = 0 To reader.FieldCount - 1
                                If saved.Columns.Contains(reader.GetName(i)) Then result(reader.GetName(i)) = reader.GetValue(i)
                            Next
                        End If
                    End Using
                End Using
            Next
            transaction.Commit()
        End Using
        saved.AcceptChanges()
        Return saved
    End Function

    ''' <summary>key1 = @p AND key2 = @p ..., with the row's original key values.</summary>
    Private Shared Function KeyCondition(ByVal command As NpgsqlCommand, ByVal row As DataRow, ByVal keys() As String) As String
        Return String.Join(" AND ", From k In keys Select k & " = " & AddValue(command, row(k, DataRowVersion.Original)))
    End Function

    ''' <summary>DBNull, or for a key also "" or 0: a value the database default should replace.</summary>
    Private Shared Function IsBlank(ByVal value As Object, ByVal isKey As Boolean) As Boolean
        If IsDBNull(value) Then Return True
        Return isKey AndAlso (Convert.ToString(value, CultureInfo.InvariantCulture) = "" OrElse Convert.ToString(value, CultureInfo.InvariantCulture) = "0")
    End Function

    ''' <summary>
    ''' Adds value as a parameter and returns its name. Values go as untyped text, so PostgreSQL reads
    ''' them as the column or argument they meet (a String id into an integer column, a Boolean as 1/0
    ''' into an integer or boolean one); byte arrays go as bytea.
    ''' </summary>
    Private Shared Function AddValue(ByVal command As NpgsqlCommand, ByVal value As Object) As String
        Dim name As String = "@p" & command.Parameters.Count
        If TypeOf value Is Byte() Then
            command.Parameters.AddWithValue(name, value)
            Return name
        End If
        Dim text As Object
        If value Is Nothing OrElse IsDBNull(value) Then
            text = DBNull.Value
        ElseIf TypeOf value Is Boolean Then
            text = If(CBool(value), "1", "0")
        ElseIf TypeOf value Is DateTime Then
            text = CDate(value).ToString("yyyy-MM-dd HH:mm:ss.FFFFFFF", CultureInfo.InvariantCulture)
        Else
            text = Convert.ToString(value, CultureInfo.InvariantCulture)
        End If
        command.Parameters.Add(New NpgsqlParameter(name, NpgsqlDbType.Unknown) With {.Value = text})
        Return name
    End Function
End Class
