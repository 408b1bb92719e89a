' Stand-in for the Access OLE DB provider (Microsoft.ACE.OLEDB.12.0): Mono implements no OleDb and
' the Access engine cannot be had here. It holds only the members the program calls and hands the
' work on to SQLite through Mono.Data.Sqlite; a race file is an SQLite database under its .accdb name.
Imports System.Data.Common
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Inherits DbConnection

        Friend ReadOnly Inner As New SqliteConnection
        Private _connectionString As String = ""

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        ''' <summary>
        ''' The Data Source names the file; a relative name resolves in the program's folder, where
        ''' the program keeps its working copy. A missing file fails to open, as in Access.
        ''' </summary>
        Public Overrides Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(value As String)
                _connectionString = value
                Dim source As Object = Nothing
                Dim builder As New DbConnectionStringBuilder With {.ConnectionString = value}
                If builder.TryGetValue("Data Source", source) Then
                    ' Only Data Source is taken from the string. Provider and every other keyword
                    ' are ignored, and a string without Data Source leaves the SQLite connection
                    ' string unchanged. The real OleDbConnection, by contrast, fails to open when
                    ' no Provider is given.
                    Inner.ConnectionString = "Data Source=" & Path.Combine(Application.StartupPath, CStr(source)) & ";FailIfMissing=True"
                End If
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return Inner.Database
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return Inner.DataSource
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return Inner.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Overrides Sub ChangeDatabase(databaseName As String)
            Inner.ChangeDatabase(databaseName)
        End Sub

        Public Overrides Sub Open()
            Inner.Open()
        End Sub

        Public Overrides Sub Close()
            Inner.Close()
        End Sub

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            Return Inner.BeginTransaction(isolationLevel)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function
    End Class

    Public Class OleDbCommand
        Inherits DbCommand

        Private ReadOnly _inner As New SqliteCommand
        Private _connection As OleDbConnection
        Private _commandText As String = ""

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        ''' <summary>
        ''' Access SQL runs as it is: [brackets] quote names in SQLite too, and &amp; outside quoted
        ''' text joins text as SQLite's || does; a [name] it joins counts as empty text when Null, as
        ''' with Access's &amp;.
        ''' </summary>
        Public Overrides Property CommandText As String
            Get
                Return _commandText
            End Get
            Set(value As String)
                _commandText = If(value, "")
                Dim sql As New Text.StringBuilder
                Dim quoted As Boolean = False
                For Each c As Char In _commandText
                    If c = "'"c Then quoted = Not quoted
                    sql.Append(If(c = "&"c And Not quoted, "||", c))
                Next
                _inner.CommandText = Text.RegularExpressions.Regex.Replace(sql.ToString, "\[[^\]]*\](?=\s*\|\|)|(?<=\|\|\s*)\[[^\]]*\]", "IFNULL($0, '')")
            End Set
        End Property

        ''' <summary>
        ''' "?" placeholders bind by position; the names given to AddWithValue are not matched.
        ''' </summary>
        Public Shadows ReadOnly Property Parameters As SqliteParameterCollection
            Get
                Return _inner.Parameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _inner.Parameters
            End Get
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
            Set(value As DbConnection)
                _connection = CType(value, OleDbConnection)
                _inner.Connection = If(_connection Is Nothing, Nothing, _connection.Inner)
            End Set
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return _inner.Transaction
            End Get
            Set(value As DbTransaction)
                _inner.Transaction = CType(value, SqliteTransaction)
            End Set
        End Property

        Public Overrides Property CommandTimeout As Integer
            Get
                Return _inner.CommandTimeout
            End Get
            Set(value As Integer)
                _inner.CommandTimeout = value
            End Set
        End Property

        Public Overrides Property CommandType As CommandType
            Get
                Return _inner.CommandType
            End Get
            Set(value As CommandType)
                _inner.CommandType = value
            End Set
        End Property

        Public Overrides Property DesignTimeVisible As Boolean

        Public Overrides Property UpdatedRowSource As UpdateRowSource
            Get
                Return _inner.UpdatedRowSource
            End Get
            Set(value As UpdateRowSource)
                _inner.UpdatedRowSource = value
            End Set
        End Property

        Public Overrides Sub Cancel()
            _inner.Cancel()
        End Sub

        Public Overrides Sub Prepare()
            _inner.Prepare()
        End Sub

        Public Overrides Function ExecuteNonQuery() As Integer
            Return _inner.ExecuteNonQuery()
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Return _inner.ExecuteScalar()
        End Function

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return _inner.CreateParameter()
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Return New OleDbDataReader(_inner.ExecuteReader(behavior))
        End Function
    End Class

    ''' <summary>
    ''' The result is read into memory when the reader is opened and SQLite's reader is closed at
    ''' once, so a reader the program leaves open holds no lock on the race file, as with Access.
    ''' </summary>
    Public Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly _schema As DataTable
        Private ReadOnly _names As New List(Of String), _types As New List(Of Type), _typeNames As New List(Of String)
        Private ReadOnly _rows As New List(Of Object())
        Private ReadOnly _recordsAffected As Integer
        Private _row As Integer = -1
        Private _closed As Boolean

        Friend Sub New(inner As SqliteDataReader)
            Using inner
                If inner.FieldCount > 0 Then _schema = inner.GetSchemaTable()
                For i As Integer = 0 To inner.FieldCount - 1
                    _names.Add(inner.GetName(i))
                    _types.Add(inner.GetFieldType(i))
                    _typeNames.Add(inner.GetDataTypeName(i))
                Next
                While inner.Read()
                    Dim values(inner.FieldCount - 1) As Object
                    inner.GetValues(values)
                    _rows.Add(values)
                End While
            End Using
            _recordsAffected = inner.RecordsAffected
        End Sub

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return _names.Count
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return _rows.Count > 0
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return _closed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return _recordsAffected
            End Get
        End Property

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

        Public Overrides Sub Close()
            ' Close only sets the flag, so Read and the getters still work on the stored rows
            ' afterwards. The real reader throws InvalidOperationException once closed.
            _closed = True
        End Sub

        Public Overrides Function Read() As Boolean
            _row += 1
            Return _row < _rows.Count
        End Function

        Public Overrides Function NextResult() As Boolean
            Return False
        End Function

        Public Overrides Function GetSchemaTable() As DataTable
            Return _schema
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function

        Public Overrides Function GetName(ordinal As Integer) As String
            Return _names(ordinal)
        End Function

        Public Overrides Function GetOrdinal(name As String) As Integer
            Dim ordinal As Integer = _names.FindIndex(Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase))
            If ordinal < 0 Then Throw New IndexOutOfRangeException(name)
            Return ordinal
        End Function

        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            Return _typeNames(ordinal)
        End Function

        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            Return _types(ordinal)
        End Function

        Public Overrides Function GetValue(ordinal As Integer) As Object
            ' Before the first Read, or after Read has returned False, the row index is out of
            ' range and the list throws ArgumentOutOfRangeException. The real reader throws
            ' InvalidOperationException when there is no current row.
            Return _rows(_row)(ordinal)
        End Function

        Public Overrides Function GetValues(values() As Object) As Integer
            Dim count As Integer = Math.Min(values.Length, FieldCount)
            Array.Copy(_rows(_row), values, count)
            Return count
        End Function

        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return GetValue(ordinal) Is DBNull.Value
        End Function

        ''' <summary>
        ''' The typed getters convert the stored value with Convert, so for example GetInt32 on a
        ''' Double value rounds it. The real reader throws InvalidCastException when the column's
        ''' type differs.
        ''' </summary>
        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            Return Convert.ToBoolean(GetValue(ordinal))
        End Function

        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return Convert.ToByte(GetValue(ordinal))
        End Function

        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer() As Byte, bufferOffset As Integer, length As Integer) As Long
            ' The program reads no field in parts.
            Throw New NotSupportedException()
        End Function

        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return Convert.ToChar(GetValue(ordinal))
        End Function

        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer() As Char, bufferOffset As Integer, length As Integer) As Long
            ' This always throws, where the real reader can read a field's characters in parts.
            Throw New NotSupportedException()
        End Function

        Public Overrides Function GetDateTime(ordinal As Integer) As Date
            Return Convert.ToDateTime(GetValue(ordinal))
        End Function

        Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
            Return Convert.ToDecimal(GetValue(ordinal))
        End Function

        Public Overrides Function GetDouble(ordinal As Integer) As Double
            Return Convert.ToDouble(GetValue(ordinal))
        End Function

        Public Overrides Function GetFloat(ordinal As Integer) As Single
            Return Convert.ToSingle(GetValue(ordinal))
        End Function

        Public Overrides Function GetGuid(ordinal As Integer) As Guid
            Return CType(GetValue(ordinal), Guid)
        End Function

        Public Overrides Function GetInt16(ordinal As Integer) As Short
            Return Convert.ToInt16(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt32(ordinal As Integer) As Integer
            Return Convert.ToInt32(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt64(ordinal As Integer) As Long
            Return Convert.ToInt64(GetValue(ordinal))
        End Function

        Public Overrides Function GetString(ordinal As Integer) As String
            Return Convert.ToString(GetValue(ordinal))
        End Function
    End Class

    Public Class OleDbDataAdapter
        Inherits DbDataAdapter

        Friend Builder As OleDbCommandBuilder

        Public Sub New()
        End Sub

        Public Sub New(selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            Me.New(New OleDbCommand(selectCommandText, selectConnection))
        End Sub

        Public Shadows Property SelectCommand As OleDbCommand
            Get
                Return CType(MyBase.SelectCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.SelectCommand = value
            End Set
        End Property

        ''' <summary>
        ''' Every Update overload ends here. An adapter with a builder attached gets the commands the
        ''' code never asked for from that builder, as the provider derives them on the fly.
        ''' </summary>
        Protected Overrides Function Update(dataRows() As DataRow, tableMapping As DataTableMapping) As Integer
            If Builder IsNot Nothing Then
                If UpdateCommand Is Nothing Then UpdateCommand = Builder.GetUpdateCommand()
                If InsertCommand Is Nothing Then InsertCommand = Builder.GetInsertCommand()
                If DeleteCommand Is Nothing Then DeleteCommand = Builder.GetDeleteCommand()
            End If
            Return MyBase.Update(dataRows, tableMapping)
        End Function
    End Class

    ''' <summary>
    ''' Derives UPDATE, INSERT and DELETE from the adapter's SELECT on one table. Only the SELECT's
    ''' columns that are columns of that table take part, so computed and aliased columns stay out;
    ''' the key is the table's primary key.
    ''' </summary>
    Public Class OleDbCommandBuilder
        Private ReadOnly _adapter As OleDbDataAdapter

        Public Sub New(adapter As OleDbDataAdapter)
            _adapter = adapter
            adapter.Builder = Me
        End Sub

        Public Function GetUpdateCommand() As OleDbCommand
            Dim table As String = "", keys As New List(Of String), columns As New List(Of String)
            ReadSchema(table, keys, columns)
            Dim values As List(Of String) = columns.Where(Function(c) Not keys.Contains(c)).ToList
            Return BuildCommand("UPDATE [" & table & "] SET " & String.Join(", ", values.Select(Function(c) "[" & c & "] = ?")) & WhereKey(keys),
                                values, keys)
        End Function

        Public Function GetInsertCommand() As OleDbCommand
            Dim table As String = "", keys As New List(Of String), columns As New List(Of String)
            ReadSchema(table, keys, columns)
            ' Every SELECT column that is a table column goes into the INSERT, key included. The
            ' real builder leaves auto-increment columns out.
            Return BuildCommand("INSERT INTO [" & table & "] ([" & String.Join("], [", columns) & "]) VALUES (" & String.Join(", ", columns.Select(Function(c) "?")) & ")",
                                columns, New List(Of String))
        End Function

        Public Function GetDeleteCommand() As OleDbCommand
            Dim table As String = "", keys As New List(Of String), columns As New List(Of String)
            ReadSchema(table, keys, columns)
            Return BuildCommand("DELETE FROM [" & table & "]" & WhereKey(keys), New List(Of String), keys)
        End Function

        Private Shared Function WhereKey(keys As List(Of String)) As String
            ' Rows are matched on their original key values only. By default the real builder also
            ' compares the original values of the other searchable columns, so a row changed in
            ' the database since the Fill gives a concurrency violation there but is simply
            ' overwritten here.
            Return " WHERE " & String.Join(" AND ", keys.Select(Function(c) "[" & c & "] = ?"))
        End Function

        Private Function BuildCommand(sql As String, values As List(Of String), keys As List(Of String)) As OleDbCommand
            Dim cmd As New OleDbCommand(sql, CType(_adapter.SelectCommand.Connection, OleDbConnection))
            cmd.UpdatedRowSource = UpdateRowSource.None
            For Each c As String In values
                cmd.Parameters.Add(New SqliteParameter With {.SourceColumn = c, .SourceVersion = DataRowVersion.Current})
            Next
            For Each c As String In keys
                cmd.Parameters.Add(New SqliteParameter With {.SourceColumn = c, .SourceVersion = DataRowVersion.Original})
            Next
            Return cmd
        End Function

        Private Sub ReadSchema(ByRef table As String, keys As List(Of String), columns As List(Of String))
            Dim selectCommand As DbCommand = _adapter.SelectCommand
            Dim conn As DbConnection = selectCommand.Connection
            Dim wasOpen As Boolean = conn.State = ConnectionState.Open
            ' The table is the first word after FROM in the SELECT text. The real builder takes
            ' the base table from the query's schema instead.
            table = Regex.Match(selectCommand.CommandText, "\bFROM\s+\[?(\w+)", RegexOptions.IgnoreCase).Groups(1).Value
            If Not wasOpen Then conn.Open()
            Try
                Dim tableColumns As New List(Of String)
                Using info As New OleDbCommand("PRAGMA table_info([" & table & "])", CType(conn, OleDbConnection))
                    Using rd As DbDataReader = info.ExecuteReader()
                        While rd.Read()
                            tableColumns.Add(CStr(rd("name")))
                            If CInt(rd("pk")) > 0 Then keys.Add(CStr(rd("name")))
                        End While
                    End Using
                End Using
                Using rd As DbDataReader = selectCommand.ExecuteReader(CommandBehavior.SchemaOnly)
                    For i As Integer = 0 To rd.FieldCount - 1
                        Dim field As String = rd.GetName(i)
                        Dim name As String = tableColumns.Find(Function(c) String.Equals(c, field, StringComparison.OrdinalIgnoreCase))
                        If name IsNot Nothing AndAlso Not columns.Contains(name) Then columns.Add(name)
                    Next
                End Using
            Finally
                If Not wasOpen Then conn.Close()
            End Try
        End Sub
    End Class

End Namespace
