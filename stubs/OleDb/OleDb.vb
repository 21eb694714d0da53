' Stand-in for System.Data.OleDb, which Mono does not implement ("OleDb is not implemented").
' A global module: its nested types are found before the framework's, both as OleDbConnection
' (under Imports System.Data.OleDb) and as OleDb.OleDbConnection (under Imports System.Data).
' SQLOLEDB connection strings run on PostgreSQL through Npgsql: a stored procedure runs as
' SELECT * FROM name(p1, p2, ...), its parameters by position in the order they were added.
' Jet/ACE Excel connection strings read the workbook named by Data Source through ExcelDataReader.
' Only the members that the parts call are here.
Imports System.Data.Common
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports ExcelDataReader
Imports Npgsql
Imports NpgsqlTypes

Public Module OleDb

    Public Enum OleDbType
        [Boolean]
        DBTimeStamp
        [Decimal]
        [Integer]
        TinyInt
        VarChar
        VarWChar
    End Enum

    Public Class OleDbException
        Inherits DbException

        Friend Sub New(message As String, inner As Exception)
            MyBase.New(message, inner)
        End Sub
    End Class

    Public Class OleDbConnection
        Implements IDisposable
        ' Exactly one is set: the PostgreSQL connection, or the path of the workbook.
        Friend ReadOnly Pg As NpgsqlConnection
        Friend ReadOnly Workbook As String

        Public Sub New(connectionString As String)
            Dim cs As New DbConnectionStringBuilder() With {.ConnectionString = connectionString}
            Dim provider As String = Setting(cs, "Provider")
            If provider.StartsWith("Microsoft.Jet.", StringComparison.OrdinalIgnoreCase) OrElse
               provider.StartsWith("Microsoft.ACE.", StringComparison.OrdinalIgnoreCase) Then
                Workbook = Setting(cs, "Data Source")
                Return
            End If
            ' SQL Server names a port after a comma: "host,port".
            Dim server As String() = Setting(cs, "Data Source").Split(","c)
            Dim b As New NpgsqlConnectionStringBuilder() With {
                .Host = server(0).Trim(),
                .Database = Setting(cs, "Initial Catalog"),
                .Username = Setting(cs, "User ID"),
                .Password = Setting(cs, "Password")}
            If server.Length > 1 Then b.Port = CInt(server(1))
            Pg = New NpgsqlConnection(b.ConnectionString)
        End Sub

        Private Shared Function Setting(cs As DbConnectionStringBuilder, key As String) As String
            Dim value As Object = Nothing
            Return If(cs.TryGetValue(key, value), CStr(value).Trim(), "")
        End Function

        Public Sub Open()
            If Pg IsNot Nothing Then
                Run(Sub() Pg.Open())
            ElseIf Not File.Exists(Workbook) Then
                Throw New OleDbException("Could not find file '" & Workbook & "'.", Nothing)
            End If
        End Sub

        Public Sub Close()
            If Pg IsNot Nothing Then Pg.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        Public Function BeginTransaction() As OleDbTransaction
            Dim t As NpgsqlTransaction = Nothing
            Run(Sub() t = Pg.BeginTransaction())
            Return New OleDbTransaction(t, Me)
        End Function
    End Class

    Public Class OleDbTransaction
        Friend ReadOnly Pg As NpgsqlTransaction
        Private ReadOnly mConnection As OleDbConnection

        Friend Sub New(transaction As NpgsqlTransaction, connection As OleDbConnection)
            Pg = transaction
            mConnection = connection
        End Sub

        ' Nothing once the transaction is committed or rolled back, as the framework's.
        Public ReadOnly Property Connection As OleDbConnection
            Get
                Return If(Pg.Connection Is Nothing, Nothing, mConnection)
            End Get
        End Property

        Public Sub Commit()
            Run(Sub() Pg.Commit())
        End Sub

        Public Sub Rollback()
            Run(Sub() Pg.Rollback())
        End Sub
    End Class

    Public Class OleDbParameter
        Friend ReadOnly ParameterName As String
        Friend ReadOnly OleDbType As OleDbType
        Friend ReadOnly SourceColumn As String
        Friend ReadOnly SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Property Value As Object

        Public Sub New(name As String, dataType As OleDbType, Optional size As Integer = 0, Optional sourceColumn As String = "")
            ParameterName = name
            OleDbType = dataType
            Me.SourceColumn = sourceColumn
        End Sub

        ' Direction, nullability, precision and scale change nothing here: the callers pass Input,
        ' and the PostgreSQL function's own types decide the rest.
        Public Sub New(name As String, dataType As OleDbType, size As Integer, direction As ParameterDirection,
                       isNullable As Boolean, precision As Byte, scale As Byte, sourceColumn As String,
                       sourceVersion As DataRowVersion, value As Object)
            Me.New(name, dataType, size, sourceColumn)
            Me.SourceVersion = sourceVersion
            Me.Value = value
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Private ReadOnly mItems As New List(Of OleDbParameter)

        Public Function Add(parameter As OleDbParameter) As OleDbParameter
            mItems.Add(parameter)
            Return parameter
        End Function

        Public Function Add(name As String, dataType As OleDbType) As OleDbParameter
            Return Add(New OleDbParameter(name, dataType, 0))
        End Function

        Default Public ReadOnly Property Item(name As String) As OleDbParameter
            Get
                Dim found As OleDbParameter = mItems.Find(Function(p) String.Equals(p.ParameterName, name, StringComparison.OrdinalIgnoreCase))
                If found Is Nothing Then Throw New IndexOutOfRangeException("No parameter named '" & name & "' was added.")
                Return found
            End Get
        End Property

        Friend ReadOnly Property Items As List(Of OleDbParameter)
            Get
                Return mItems
            End Get
        End Property
    End Class

    Public Class OleDbCommand
        Friend ReadOnly CommandText As String
        Friend ReadOnly Connection As OleDbConnection
        Public Property CommandType As CommandType = CommandType.Text
        Public Property CommandTimeout As Integer = 30
        Public Property Transaction As OleDbTransaction
        Public ReadOnly Property Parameters As New OleDbParameterCollection()

        Public Sub New(Optional commandText As String = Nothing, Optional connection As OleDbConnection = Nothing)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Dim n As Integer
            Using cmd As NpgsqlCommand = ToNpgsql()
                Run(Sub() n = cmd.ExecuteNonQuery())
            End Using
            Return n
        End Function

        ' A stored procedure becomes SELECT * FROM name(@p0, @p1, ...); the ? placeholders of a
        ' text command become @p0, @p1, ... Each value goes as text of no stated type, so that
        ' the server casts it to what the function or the statement takes there.
        ' A row given takes the place of each parameter bound to one of its columns (the original
        ' value of a deleted row).
        Friend Function ToNpgsql(Optional row As DataRow = Nothing) As NpgsqlCommand
            Dim sql As String
            If CommandType = CommandType.StoredProcedure Then
                sql = "SELECT * FROM " & CommandText & "(" &
                      String.Join(", ", Enumerable.Range(0, Parameters.Items.Count).Select(Function(i) "@p" & i)) & ")"
            Else
                sql = Placeholders(CommandText)
            End If
            Dim cmd As New NpgsqlCommand(sql, Connection.Pg) With {.CommandTimeout = CommandTimeout}
            If Transaction IsNot Nothing Then cmd.Transaction = Transaction.Pg
            For i As Integer = 0 To Parameters.Items.Count - 1
                Dim p As OleDbParameter = Parameters.Items(i)
                Dim value As Object = p.Value
                If row IsNot Nothing AndAlso p.SourceColumn <> "" AndAlso row.Table.Columns.Contains(p.SourceColumn) Then
                    value = row(p.SourceColumn, If(row.RowState = DataRowState.Deleted, DataRowVersion.Original, p.SourceVersion))
                End If
                cmd.Parameters.Add(New NpgsqlParameter("p" & i, NpgsqlDbType.Unknown) With {.Value = PgValue(p.OleDbType, value)})
            Next
            Return cmd
        End Function

        Private Shared Function Placeholders(sql As String) As String
            Dim text As New StringBuilder()
            Dim n As Integer = 0
            Dim quoted As Boolean = False
            For Each c As Char In sql
                If c = "'"c Then quoted = Not quoted
                If c = "?"c AndAlso Not quoted Then
                    text.Append("@p" & n)
                    n += 1
                Else
                    text.Append(c)
                End If
            Next
            Return text.ToString()
        End Function
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand
        Public Property InsertCommand As OleDbCommand
        Public Property UpdateCommand As OleDbCommand
        Public Property DeleteCommand As OleDbCommand
        Public Property AcceptChangesDuringUpdate As Boolean = True

        Public Sub New(Optional selectCommand As OleDbCommand = Nothing)
            Me.SelectCommand = selectCommand
        End Sub

        Public Function Fill(dataSet As DataSet) As Integer
            If SelectCommand.Connection.Pg Is Nothing Then
                Return ReadSheet(If(dataSet.Tables("Table"), dataSet.Tables.Add("Table")))
            End If
            Return FillFrom(Function(da) da.Fill(dataSet))
        End Function

        Public Function Fill(dataTable As DataTable) As Integer
            If SelectCommand.Connection.Pg Is Nothing Then Return ReadSheet(dataTable)
            Return FillFrom(Function(da) da.Fill(dataTable))
        End Function

        Private Function FillFrom(fill As Func(Of NpgsqlDataAdapter, Integer)) As Integer
            Dim n As Integer
            Using cmd As NpgsqlCommand = SelectCommand.ToNpgsql(), da As New NpgsqlDataAdapter(cmd)
                Run(Sub() n = fill(da))
            End Using
            Return n
        End Function

        ' Each Added, Modified or Deleted row, in table order, goes to InsertCommand, UpdateCommand
        ' or DeleteCommand (a missing one throws), and is accepted once done (unless
        ' AcceptChangesDuringUpdate is False). The first row that an
        ' insert or update returns is copied into the row's columns of the same names, as the
        ' framework's default UpdatedRowSource Both does (the framework's DbDataAdapter can't take
        ' this part over: it fails on the void column of a function that returns nothing).
        Public Function Update(dataTable As DataTable) As Integer
            Dim rows As DataRow() = dataTable.Rows.Cast(Of DataRow)().Where(Function(r) r.RowState <> DataRowState.Unchanged).ToArray()
            For Each row As DataRow In rows
                Dim state As DataRowState = row.RowState
                Dim command As OleDbCommand = If(state = DataRowState.Added, InsertCommand,
                                                 If(state = DataRowState.Modified, UpdateCommand, DeleteCommand))
                If command Is Nothing Then Throw New InvalidOperationException("Update meets a row that is " & state.ToString() & " and has no command for it.")
                Using cmd As NpgsqlCommand = command.ToNpgsql(row)
                    Dim closed As Boolean = cmd.Connection.State = ConnectionState.Closed
                    Try
                        If closed Then command.Connection.Open()
                        Run(Sub() If state = DataRowState.Deleted Then cmd.ExecuteNonQuery() Else CopyFirstRow(cmd, row))
                    Catch ex As Exception
                        row.RowError = ex.Message
                        Throw
                    Finally
                        If closed Then command.Connection.Close()
                    End Try
                End Using
                If AcceptChangesDuringUpdate Then row.AcceptChanges()
            Next
            Return rows.Length
        End Function

        Private Shared Sub CopyFirstRow(cmd As NpgsqlCommand, row As DataRow)
            Using reader As NpgsqlDataReader = cmd.ExecuteReader()
                If Not reader.Read() Then Return
                For i As Integer = 0 To reader.FieldCount - 1
                    If row.Table.Columns.Contains(reader.GetName(i)) Then row(reader.GetName(i)) = reader.GetValue(i)
                Next
            End Using
        End Sub

        ' Jet reads the sheet named in "select * from [Name$]", the first row giving the column
        ' names (HDR=Yes, F1, F2 ... where blank); a column whose cells share one type gets that
        ' type, any other column is text.
        Private Function ReadSheet(table As DataTable) As Integer
            Dim sheet As String = Regex.Match(SelectCommand.CommandText, "\[(.+)\$\]").Groups(1).Value
            Dim rows As New List(Of Object())
            Using stream As FileStream = File.Open(SelectCommand.Connection.Workbook, FileMode.Open, FileAccess.Read, FileShare.ReadWrite),
                  reader As IExcelDataReader = ExcelReaderFactory.CreateReader(stream)
                Do While Not String.Equals(reader.Name, sheet, StringComparison.OrdinalIgnoreCase)
                    If Not reader.NextResult() Then Throw New OleDbException("The workbook has no sheet named '" & sheet & "'.", Nothing)
                Loop
                While reader.Read()
                    Dim values(reader.FieldCount - 1) As Object
                    For c As Integer = 0 To values.Length - 1
                        values(c) = reader.GetValue(c)
                    Next
                    rows.Add(values)
                End While
            End Using
            If rows.Count = 0 Then Return 0
            For c As Integer = 0 To rows(0).Length - 1
                Dim col As Integer = c
                Dim name As String = Convert.ToString(rows(0)(c)).Trim()
                Dim kinds As List(Of Type) = rows.Skip(1).Select(Function(r) r(col)).Where(Function(v) v IsNot Nothing).
                                             Select(Function(v) v.GetType()).Distinct().ToList()
                table.Columns.Add(If(name = "", "F" & (c + 1), name), If(kinds.Count = 1, kinds(0), GetType(String)))
            Next
            For Each values As Object() In rows.Skip(1)
                table.Rows.Add(values)
            Next
            table.AcceptChanges()
            Return rows.Count - 1
        End Function
    End Class

    ' The value as OLE DB coerces it to the parameter's type (Convert, current culture), written
    ' as PostgreSQL reads it.
    Private Function PgValue(type As OleDbType, value As Object) As Object
        If value Is Nothing OrElse IsDBNull(value) Then Return DBNull.Value
        Select Case type
            Case OleDbType.DBTimeStamp
                Return Convert.ToDateTime(value).ToString("yyyy-MM-dd HH:mm:ss.ffffff", CultureInfo.InvariantCulture)
            Case OleDbType.Decimal
                Return Convert.ToDecimal(value).ToString(CultureInfo.InvariantCulture)
            Case OleDbType.Integer
                Return Convert.ToInt32(value).ToString(CultureInfo.InvariantCulture)
            Case OleDbType.TinyInt
                Return Convert.ToSByte(value).ToString(CultureInfo.InvariantCulture)
            Case OleDbType.Boolean
                Return If(Convert.ToBoolean(value), "1", "0")
            Case Else
                Return Convert.ToString(value)
        End Select
    End Function

    ' Errors from the server or the connection reach the callers as OleDbException.
    Private Sub Run(work As Action)
        Try
            work()
        Catch ex As PostgresException
            Throw New OleDbException(ex.MessageText, ex)
        Catch ex As NpgsqlException
            Throw New OleDbException(ex.Message, ex)
        End Try
    End Sub

End Module
