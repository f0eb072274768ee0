' Stand-in for the Jet OLE DB provider (System.Data.OleDb with "Provider=Microsoft.Jet.OLEDB.4.0"), which Mono does not
' implement: the members the suite calls, with the work handed on to Mono.Data.Sqlite. The database files are SQLite
' files; the Jet SQL is translated in JetSql.vb and values come back in the .NET types Jet gives (JetValues.vb).
' A module rather than a namespace: its classes are found by the files' OleDb.OleDbConnection and, ahead of a file's
' Imports System.Data.OleDb, by a bare OleDbConnection.
Imports Mono.Data.Sqlite

Public Module OleDb

    Public Class OleDbConnection
        Inherits DbConnection

        Private _connectionString As String = ""
        Friend Inner As SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            _connectionString = If(connectionString, "")
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(value As String)
                If Inner IsNot Nothing Then Throw New InvalidOperationException("Not allowed to change the 'ConnectionString' property. The connection's current state is open.")
                _connectionString = If(value, "")
            End Set
        End Property

        ''' <summary>The Data Source of the connection string, as given (a Windows-style path). Read by hand, as the
        ''' password beside it may hold any character.</summary>
        Public Overrides ReadOnly Property DataSource As String
            Get
                Dim m As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(_connectionString, "(^|;)\s*Data Source\s*=\s*([^;]*)", Text.RegularExpressions.RegexOptions.IgnoreCase)
                Return If(m.Success, m.Groups(2).Value.Trim(), "")
            End Get
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return "04.00.0000"
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return If(Inner Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        ''' <summary>Opens the SQLite file named by Data Source. The Jet password is not checked: the files hold no
        ''' encryption here. A missing file is an error, as in Jet (SQLite would make an empty one).</summary>
        Public Overrides Sub Open()
            If Inner IsNot Nothing Then Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            Dim path As String = JetValues.LocalPath(DataSource)
            If Not IO.File.Exists(path) Then Throw New IO.FileNotFoundException("Could not find file '" & DataSource & "'.", DataSource)
            JetFunctions.Register()
            Dim c As New SqliteConnection("Data Source=" & path & ";FailIfMissing=True")
            c.Open()
            Inner = c
        End Sub

        Public Overrides Sub Close()
            If Inner Is Nothing Then Return
            Inner.Close()
            Inner.Dispose()
            Inner = Nothing
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        Public Overrides Sub ChangeDatabase(databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            Return Inner.BeginTransaction()
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function

        ''' <summary>The Tables (TABLE_CATALOG, TABLE_SCHEMA, TABLE_NAME, TABLE_TYPE) or Columns (..., TABLE_NAME,
        ''' COLUMN_NAME, ORDINAL_POSITION) schema of the open database; restriction 2 limits it to one table.</summary>
        Public Function GetOleDbSchemaTable(schema As Guid, restrictions As Object()) As DataTable
            If Inner Is Nothing Then Throw New InvalidOperationException("The connection is closed.")
            Dim table As New DataTable("SchemaTable")
            table.Columns.Add("TABLE_CATALOG", GetType(String))
            table.Columns.Add("TABLE_SCHEMA", GetType(String))
            table.Columns.Add("TABLE_NAME", GetType(String))
            Dim tableName As Object = Nothing
            If restrictions IsNot Nothing AndAlso restrictions.Length > 2 Then tableName = restrictions(2)
            Using cmd As SqliteCommand = Inner.CreateCommand()
                If schema = OleDbSchemaGuid.Tables Then
                    table.Columns.Add("TABLE_TYPE", GetType(String))
                    cmd.CommandText = "SELECT name, CASE WHEN type = 'view' THEN 'VIEW' WHEN name LIKE 'sqlite!_%' ESCAPE '!' THEN 'SYSTEM TABLE' ELSE 'TABLE' END FROM sqlite_master WHERE type IN ('table', 'view') AND (@t IS NULL OR name = @t COLLATE NOCASE) ORDER BY name"
                ElseIf schema = OleDbSchemaGuid.Columns Then
                    table.Columns.Add("COLUMN_NAME", GetType(String))
                    table.Columns.Add("ORDINAL_POSITION", GetType(Long))
                    cmd.CommandText = "SELECT m.name, c.name, c.cid + 1 FROM sqlite_master m, pragma_table_info(m.name) c WHERE m.type IN ('table', 'view') AND (@t IS NULL OR m.name = @t COLLATE NOCASE) ORDER BY m.name, c.cid"
                Else
                    Throw New ArgumentException("The schema is not served by this provider.", NameOf(schema))
                End If
                cmd.Parameters.Add(New SqliteParameter("@t", If(tableName Is Nothing, DBNull.Value, tableName)))
                Using r As SqliteDataReader = cmd.ExecuteReader()
                    While r.Read()
                        Dim row As DataRow = table.NewRow()
                        For i As Integer = 0 To r.FieldCount - 1
                            row(i + 2) = r.GetValue(i)
                        Next
                        table.Rows.Add(row)
                    End While
                End Using
            End Using
            Return table
        End Function
    End Class

    Public NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Tables As New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
        Public Shared ReadOnly Columns As New Guid("c8b52214-5cf3-11ce-ade5-00aa0044773d")
    End Class

    Public Class OleDbCommand
        Inherits DbCommand

        Private _connection As OleDbConnection
        Private ReadOnly _parameters As New OleDbParameterCollection()

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            _connection = connection
        End Sub

        Public Overrides Property CommandText As String = ""
        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.Both
        Protected Overrides Property DbTransaction As DbTransaction

        Public Shadows Property Connection As OleDbConnection
            Get
                Return _connection
            End Get
            Set(value As OleDbConnection)
                _connection = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
            Set(value As DbConnection)
                _connection = CType(value, OleDbConnection)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Using c As SqliteCommand = Build()
                Return c.ExecuteNonQuery()
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using r As DbDataReader = ExecuteDbDataReader(CommandBehavior.Default)
                If r.Read() AndAlso r.FieldCount > 0 Then Return r.GetValue(0)
                Return Nothing
            End Using
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Dim c As SqliteCommand = Build()
            Dim closeConnection As Boolean = (behavior And CommandBehavior.CloseConnection) <> 0
            Dim inner As SqliteDataReader
            Try
                inner = c.ExecuteReader(behavior And Not CommandBehavior.CloseConnection)
            Catch ex As SqliteException When Text.RegularExpressions.Regex.IsMatch(ex.Message, "no such column: \w+\.")
                ' Jet finds a field named with its table (tbl.field) through a saved query over that table: the field alone here.
                Dim table As String = Text.RegularExpressions.Regex.Match(ex.Message, "no such column: (\w+)\.").Groups(1).Value
                c.CommandText = Text.RegularExpressions.Regex.Replace(c.CommandText, "\b" & table & "\.", "", Text.RegularExpressions.RegexOptions.IgnoreCase)
                inner = c.ExecuteReader(behavior And Not CommandBehavior.CloseConnection)
            End Try
            Return New OleDbDataReader(inner, c, If(closeConnection, _connection, Nothing))
        End Function

        ''' <summary>The SQLite command for this one: the SQL translated, and the parameters bound by position (as OLE DB
        ''' binds them, whatever their names) to the @p1, @p2... that the translation puts for the markers.</summary>
        Private Function Build() As SqliteCommand
            If _connection Is Nothing OrElse _connection.Inner Is Nothing Then Throw New InvalidOperationException("The command requires an open and available Connection. The connection's current state is closed.")
            Dim c As SqliteCommand = _connection.Inner.CreateCommand()
            c.CommandText = JetSql.Translate(If(CommandType = CommandType.TableDirect, "SELECT * FROM [" & CommandText & "]", CommandText))
            For i As Integer = 0 To _parameters.Count - 1
                c.Parameters.Add(New SqliteParameter("@p" & (i + 1), JetValues.ToSqlite(_parameters(i).Value)))
            Next
            Return c
        End Function
    End Class

    Public Class OleDbParameter
        Inherits DbParameter

        Public Sub New()
        End Sub

        Public Sub New(name As String, value As Object)
            ParameterName = name
            Me.Value = value
        End Sub

        Public Overrides Property DbType As DbType = DbType.Object
        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property ParameterName As String = ""
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String = ""
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value As Object

        Public Overrides Sub ResetDbType()
            DbType = DbType.Object
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly _items As New List(Of OleDbParameter)

        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Dim p As New OleDbParameter(parameterName, value)
            _items.Add(p)
            Return p
        End Function

        Default Public Shadows Property Item(index As Integer) As OleDbParameter
            Get
                Return _items(index)
            End Get
            Set(value As OleDbParameter)
                _items(index) = value
            End Set
        End Property

        Public Overrides Function Add(value As Object) As Integer
            _items.Add(CType(value, OleDbParameter))
            Return _items.Count - 1
        End Function

        Public Overrides Sub AddRange(values As Array)
            For Each v As Object In values
                Add(v)
            Next
        End Sub

        Public Overrides Sub Clear()
            _items.Clear()
        End Sub

        Public Overrides Function Contains(value As Object) As Boolean
            Return _items.Contains(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function Contains(value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(array As Array, index As Integer)
            CType(_items, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Public Overrides Function GetEnumerator() As IEnumerator
            Return _items.GetEnumerator()
        End Function

        Protected Overrides Function GetParameter(index As Integer) As DbParameter
            Return _items(index)
        End Function

        Protected Overrides Function GetParameter(parameterName As String) As DbParameter
            Return _items(IndexOf(parameterName))
        End Function

        Public Overrides Function IndexOf(value As Object) As Integer
            Return _items.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function IndexOf(parameterName As String) As Integer
            Return _items.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(index As Integer, value As Object)
            _items.Insert(index, CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(value As Object)
            _items.Remove(CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub RemoveAt(index As Integer)
            _items.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(parameterName As String)
            _items.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Sub SetParameter(index As Integer, value As DbParameter)
            _items(index) = CType(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(parameterName As String, value As DbParameter)
            _items(IndexOf(parameterName)) = CType(value, OleDbParameter)
        End Sub

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return CType(_items, ICollection).SyncRoot
            End Get
        End Property
    End Class

    ''' <summary>Reads SQLite rows and gives each value in the type Jet gives for the column's declared type.</summary>
    Public Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly _inner As SqliteDataReader
        Private ReadOnly _command As SqliteCommand
        Private ReadOnly _closeConnection As OleDbConnection
        Private _types As Type()

        Friend Sub New(inner As SqliteDataReader, command As SqliteCommand, closeConnection As OleDbConnection)
            _inner = inner
            _command = command
            _closeConnection = closeConnection
            ReadTypes()
        End Sub

        Private Sub ReadTypes()
            _types = New Type(_inner.FieldCount - 1) {}
            For i As Integer = 0 To _types.Length - 1
                _types(i) = JetValues.FieldType(_inner.GetDataTypeName(i), _inner.GetFieldType(i))
            Next
        End Sub

        Public Overrides Function GetValue(ordinal As Integer) As Object
            If _inner.IsDBNull(ordinal) Then Return DBNull.Value
            Dim raw As Object
            Try
                raw = _inner.GetValue(ordinal)
            Catch ex As FormatException
                raw = _inner.GetString(ordinal)
            End Try
            Return JetValues.FromSqlite(raw, _types(ordinal))
        End Function

        Public Overrides Function GetValues(values As Object()) As Integer
            Dim n As Integer = Math.Min(values.Length, FieldCount)
            For i As Integer = 0 To n - 1
                values(i) = GetValue(i)
            Next
            Return n
        End Function

        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            Return _types(ordinal)
        End Function

        Public Overrides Function GetSchemaTable() As DataTable
            Dim t As DataTable = _inner.GetSchemaTable()
            If t IsNot Nothing AndAlso t.Columns.Contains("DataType") Then
                For Each row As DataRow In t.Rows
                    row("DataType") = _types(CInt(row("ColumnOrdinal")))
                Next
            End If
            Return t
        End Function

        Public Overrides Function Read() As Boolean
            Return _inner.Read()
        End Function

        Public Overrides Function NextResult() As Boolean
            Dim more As Boolean = _inner.NextResult()
            If more Then ReadTypes()
            Return more
        End Function

        Public Overrides Sub Close()
            If _inner.IsClosed Then Return
            _inner.Close()
            _command.Dispose()
            If _closeConnection IsNot Nothing Then _closeConnection.Close()
        End Sub

        Default Public Overrides ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return _inner.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return _inner.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return _inner.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return _inner.RecordsAffected
            End Get
        End Property

        Public Overrides Function GetName(ordinal As Integer) As String
            Return _inner.GetName(ordinal)
        End Function

        Public Overrides Function GetOrdinal(name As String) As Integer
            Return _inner.GetOrdinal(name)
        End Function

        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            Return _inner.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return _inner.IsDBNull(ordinal)
        End Function

        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            Return CBool(GetValue(ordinal))
        End Function

        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return CByte(GetValue(ordinal))
        End Function

        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer As Byte(), bufferOffset As Integer, length As Integer) As Long
            Return _inner.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return CChar(GetString(ordinal))
        End Function

        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer As Char(), bufferOffset As Integer, length As Integer) As Long
            Return _inner.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetDateTime(ordinal As Integer) As Date
            Return CDate(GetValue(ordinal))
        End Function

        Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
            Return CDec(GetValue(ordinal))
        End Function

        Public Overrides Function GetDouble(ordinal As Integer) As Double
            Return CDbl(GetValue(ordinal))
        End Function

        Public Overrides Function GetFloat(ordinal As Integer) As Single
            Return CSng(GetValue(ordinal))
        End Function

        Public Overrides Function GetGuid(ordinal As Integer) As Guid
            Return _inner.GetGuid(ordinal)
        End Function

        Public Overrides Function GetInt16(ordinal As Integer) As Short
            Return CShort(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt32(ordinal As Integer) As Integer
            Return CInt(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt64(ordinal As Integer) As Long
            Return CLng(GetValue(ordinal))
        End Function

        Public Overrides Function GetString(ordinal As Integer) As String
            Return CStr(GetValue(ordinal))
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function
    End Class

    Public Class OleDbDataAdapter
        Inherits DbDataAdapter

        ''' <summary>Set by an OleDbCommandBuilder, which supplies the commands that Update needs.</summary>
        Friend RowUpdatingHandler As Action(Of RowUpdatingEventArgs)

        Public Sub New()
        End Sub

        Public Sub New(selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            Me.New(New OleDbCommand(selectCommandText, selectConnection))
        End Sub

        Protected Overrides Sub OnRowUpdating(value As RowUpdatingEventArgs)
            If RowUpdatingHandler IsNot Nothing Then RowUpdatingHandler(value)
            MyBase.OnRowUpdating(value)
        End Sub
    End Class

    ''' <summary>Makes the INSERT, UPDATE and DELETE that an adapter's Update needs from its select and the table's key.
    ''' The WHERE clause names the key alone (Jet compares every column), so that a date or Yes/No value that a schema's
    ''' seed rows hold in another written form doesn't fail the update.</summary>
    Public Class OleDbCommandBuilder
        Inherits DbCommandBuilder

        Public Sub New()
            QuotePrefix = "["
            QuoteSuffix = "]"
            ConflictOption = ConflictOption.OverwriteChanges
        End Sub

        Public Sub New(adapter As OleDbDataAdapter)
            Me.New()
            DataAdapter = adapter
        End Sub

        Protected Overrides Sub ApplyParameterInfo(parameter As DbParameter, datarow As DataRow, statementType As StatementType, whereClause As Boolean)
        End Sub

        Protected Overrides Function GetParameterName(parameterOrdinal As Integer) As String
            Return "p" & parameterOrdinal
        End Function

        Protected Overrides Function GetParameterName(parameterName As String) As String
            Return "@" & parameterName
        End Function

        Protected Overrides Function GetParameterPlaceholder(parameterOrdinal As Integer) As String
            Return "?"
        End Function

        Protected Overrides Sub SetRowUpdatingHandler(adapter As DbDataAdapter)
            Dim a As OleDbDataAdapter = TryCast(adapter, OleDbDataAdapter)
            If a Is Nothing Then Return
            If a.RowUpdatingHandler Is Nothing Then
                a.RowUpdatingHandler = AddressOf RowUpdatingHandler
            Else
                a.RowUpdatingHandler = Nothing
            End If
        End Sub
    End Class

End Module
