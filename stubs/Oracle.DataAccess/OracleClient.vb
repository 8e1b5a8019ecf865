' Stand-in for Oracle.DataAccess.Client (ODP.NET) and the Oracle server. No Oracle server can be
' had here, so every statement is handed on to MariaDB (sql_mode ORACLE) through MySqlConnector,
' after the rewrites of what MariaDB's Oracle mode lacks and the program's statements use.
Imports System.Text
Imports System.Text.RegularExpressions
Imports MySqlConnector

Namespace Oracle.DataAccess.Client

    ''' <summary>Takes ODP.NET's connection string: User Id, Password, Data Source as host:port/service.</summary>
    Public Class OracleConnection
        Inherits DbConnection

        Private mstrConnectionString As String = ""
        Friend ReadOnly Inner As New MySqlConnection()
        Friend Current As OracleTransaction

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return mstrConnectionString
            End Get
            Set(value As String)
                mstrConnectionString = If(value, "")
                Dim parts As New DbConnectionStringBuilder() With {.ConnectionString = mstrConnectionString}
                ' Only User Id, Password and Data Source are carried over, and pooling is turned
                ' off whatever the string says. ODP.NET pools connections by default and honours
                ' its other keys, such as Pooling or Connection Timeout.
                Dim builder As New MySqlConnectionStringBuilder() With {.CharacterSet = "utf8mb4", .Pooling = False}
                If parts.ContainsKey("User Id") Then builder.UserID = CStr(parts("User Id"))
                If parts.ContainsKey("Password") Then builder.Password = CStr(parts("Password"))
                If parts.ContainsKey("Data Source") Then
                    ' Everything before the first colon or slash becomes the host, so a TNS alias
                    ' or a connect descriptor is used here as a host name instead of being
                    ' resolved as ODP.NET does. A service name that contains a dot fails the
                    ' pattern and throws.
                    Dim m = Regex.Match(CStr(parts("Data Source")), "^([^:/]+)(?::(\d+))?(?:/(\w+))?$")
                    If Not m.Success Then Throw New ArgumentException("Data Source must be host:port/service")
                    builder.Server = m.Groups(1).Value
                    If m.Groups(2).Success Then builder.Port = CUInt(m.Groups(2).Value)
                    If m.Groups(3).Success Then builder.Database = m.Groups(3).Value
                End If
                Inner.ConnectionString = builder.ConnectionString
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

        Public Overrides Sub Open()
            Inner.Open()
            Using cmd As New MySqlCommand("SET SESSION sql_mode = 'ORACLE'", Inner)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        Public Overrides Sub Close()
            Current = Nothing
            Inner.Close()
        End Sub

        Public Overrides Sub ChangeDatabase(databaseName As String)
            Inner.ChangeDatabase(databaseName)
        End Sub

        Public Shadows Function BeginTransaction() As OracleTransaction
            Return DirectCast(BeginDbTransaction(IsolationLevel.ReadCommitted), OracleTransaction)
        End Function

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            Current = New OracleTransaction(Me, Inner.BeginTransaction(isolationLevel))
            Return Current
        End Function

        Public Shadows Function CreateCommand() As OracleCommand
            Return New OracleCommand() With {.Connection = Me}
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return CreateCommand()
        End Function
    End Class

    Public Class OracleTransaction
        Inherits DbTransaction

        Private ReadOnly mcnn As OracleConnection
        Friend ReadOnly Inner As MySqlTransaction

        Friend Sub New(connection As OracleConnection, inner As MySqlTransaction)
            mcnn = connection
            Me.Inner = inner
        End Sub

        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return Inner.IsolationLevel
            End Get
        End Property

        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return mcnn
            End Get
        End Property

        Public Overrides Sub Commit()
            Inner.Commit()
            If mcnn.Current Is Me Then mcnn.Current = Nothing
        End Sub

        Public Overrides Sub Rollback()
            Inner.Rollback()
            If mcnn.Current Is Me Then mcnn.Current = Nothing
        End Sub
    End Class

    ''' <summary>
    ''' Runs in the connection's current transaction whatever Transaction holds, as Oracle does.
    ''' Readers are read to the end at once, so a connection may hold several open readers.
    ''' </summary>
    Public Class OracleCommand
        Inherits DbCommand

        Private mcnn As OracleConnection
        Private mtrn As DbTransaction
        Private ReadOnly mcmdParameters As New MySqlCommand()

        Public Overrides Property CommandText As String = ""
        ''' <summary>
        ''' The default here is 30 seconds, while ODP.NET's OracleCommand defaults to 0, which sets
        ''' no time limit.
        ''' </summary>
        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource

        Public Shadows Property Connection As OracleConnection
            Get
                Return mcnn
            End Get
            Set(value As OracleConnection)
                mcnn = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return mcnn
            End Get
            Set(value As DbConnection)
                mcnn = DirectCast(value, OracleConnection)
            End Set
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return mtrn
            End Get
            Set(value As DbTransaction)
                mtrn = value
            End Set
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return mcmdParameters.Parameters
            End Get
        End Property

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return mcmdParameters.CreateParameter()
        End Function

        ''' <summary>
        ''' Cancel does nothing here, while in ODP.NET it asks the server to stop the command
        ''' running on the connection.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        Private Function NewInner(sql As String) As MySqlCommand
            Dim cmd As New MySqlCommand(sql, mcnn.Inner) With {.CommandTimeout = CommandTimeout}
            If mcnn.Current IsNot Nothing Then cmd.Transaction = mcnn.Current.Inner
            ' Parameters are copied by name, so they bind to the @ names that Translate made from
            ' :NAME in whatever order they were added. ODP.NET binds by position unless BindByName
            ' is set to True.
            For Each p As MySqlParameter In mcmdParameters.Parameters
                cmd.Parameters.Add(p.Clone())
            Next
            Return cmd
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Dim statements = OracleSql.Translate(CommandText, AddressOf PrimaryKeyOnly)
            ' Oracle applies INSERT ALL as one statement: its rows go in together or not at all.
            Dim trn As MySqlTransaction = Nothing
            If statements.Count > 1 AndAlso mcnn.Current Is Nothing Then trn = mcnn.Inner.BeginTransaction()
            Try
                Dim count As Integer = 0
                For Each statement In statements
                    Using cmd = NewInner(statement)
                        If trn IsNot Nothing Then cmd.Transaction = trn
                        count += cmd.ExecuteNonQuery()
                    End Using
                Next
                If trn IsNot Nothing Then trn.Commit()
                Return count
            Catch
                If trn IsNot Nothing Then trn.Rollback()
                Throw
            End Try
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using reader = ExecuteDbDataReader(CommandBehavior.Default)
                Return If(reader.Read(), reader.GetValue(0), Nothing)
            End Using
        End Function

        Public Shadows Function ExecuteReader() As OracleDataReader
            Return DirectCast(ExecuteDbDataReader(CommandBehavior.Default), OracleDataReader)
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Dim table As New DataTable()
            Using cmd = NewInner(OracleSql.Translate(CommandText, AddressOf PrimaryKeyOnly)(0))
                Using reader = cmd.ExecuteReader()
                    For i = 0 To reader.FieldCount - 1
                        ' Oracle lets a select name a column twice (A.CD, B.CD); the repeat gets a made-up name.
                        Dim name = reader.GetName(i).ToUpperInvariant()
                        table.Columns.Add(If(table.Columns.Contains(name), Nothing, name), reader.GetFieldType(i))
                    Next
                    Dim values(reader.FieldCount - 1) As Object
                    While reader.Read()
                        reader.GetValues(values)
                        table.Rows.Add(values)
                    End While
                End Using
            End Using
            Return New OracleDataReader(table.CreateDataReader())
        End Function

        ''' <summary>True when the table has no constraint of that name: then it can only be its primary key.</summary>
        Private Function PrimaryKeyOnly(table As String, constraintName As String) As Boolean
            Using cmd = NewInner("SELECT COUNT(*) FROM information_schema.TABLE_CONSTRAINTS WHERE TABLE_SCHEMA = DATABASE() AND UPPER(TABLE_NAME) = UPPER(@T) AND UPPER(CONSTRAINT_NAME) = UPPER(@C)")
                cmd.Parameters.AddWithValue("@T", table)
                cmd.Parameters.AddWithValue("@C", constraintName)
                Return Convert.ToInt64(cmd.ExecuteScalar()) = 0
            End Using
        End Function
    End Class

    ''' <summary>The rows of a query, read to the end when the command ran.</summary>
    Public Class OracleDataReader
        Inherits DbDataReader

        Private ReadOnly mrdr As DataTableReader

        Friend Sub New(reader As DataTableReader)
            mrdr = reader
        End Sub

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return mrdr.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return mrdr.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return mrdr.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return -1
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return mrdr(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(name As String) As Object
            Get
                Return mrdr(name)
            End Get
        End Property

        Public Overrides Sub Close()
            mrdr.Close()
        End Sub

        Public Overrides Function Read() As Boolean
            Return mrdr.Read()
        End Function

        Public Overrides Function NextResult() As Boolean
            Return False
        End Function

        Public Overrides Function GetValue(ordinal As Integer) As Object
            Return mrdr.GetValue(ordinal)
        End Function

        Public Overrides Function GetValues(values() As Object) As Integer
            Return mrdr.GetValues(values)
        End Function

        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return mrdr.IsDBNull(ordinal)
        End Function

        Public Overrides Function GetName(ordinal As Integer) As String
            Return mrdr.GetName(ordinal)
        End Function

        Public Overrides Function GetOrdinal(name As String) As Integer
            Return mrdr.GetOrdinal(name)
        End Function

        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            Return mrdr.GetFieldType(ordinal)
        End Function

        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            Return mrdr.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            Return Convert.ToBoolean(GetValue(ordinal))
        End Function

        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return Convert.ToByte(GetValue(ordinal))
        End Function

        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer() As Byte, bufferOffset As Integer, length As Integer) As Long
            Return mrdr.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return Convert.ToChar(GetValue(ordinal))
        End Function

        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer() As Char, bufferOffset As Integer, length As Integer) As Long
            Return mrdr.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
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
            Return mrdr.GetGuid(ordinal)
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

        Public Overrides Function GetEnumerator() As IEnumerator
            Return mrdr.GetEnumerator()
        End Function
    End Class

    ''' <summary>Rewrites what the program's Oracle statements use and MariaDB's Oracle mode lacks.</summary>
    Friend Module OracleSql

        Private Const Opts As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline

        Friend Function Translate(sql As String, primaryKeyOnly As Func(Of String, String, Boolean)) As List(Of String)
            ' Outside string literals: a full-width space is a space, and :NAME is a bind variable.
            Dim text As New StringBuilder()
            For Each part In Regex.Split(sql, "('(?:[^']|'')*')")
                If part.StartsWith("'") Then
                    text.Append(part)
                Else
                    text.Append(Regex.Replace(part.Replace(ChrW(&H3000), " "c), "(?<![\w:]):(\w+)", "@$1"))
                End If
            Next
            sql = text.ToString()
            ' Storage clauses mean nothing here.
            sql = Regex.Replace(sql, "\bUSING\s+INDEX\b|\bTABLESPACE\s+\w+|\bSTORAGE\s*\([^)]*\)|\bNOORDER\b", " ", Opts)

            Dim m = Regex.Match(sql, "^\s*ALTER\s+TABLE\s+(\w+)\s+MODIFY\s*\((.*)\)\s*$", Opts)
            If m.Success Then
                Dim columns = SplitTopLevel(m.Groups(2).Value).ConvertAll(Function(c) "MODIFY " & c.Trim())
                Return New List(Of String) From {"ALTER TABLE " & m.Groups(1).Value & " " & String.Join(", ", columns)}
            End If

            m = Regex.Match(sql, "^\s*ALTER\s+TABLE\s+(\w+)\s+DROP\s+CONSTRAINT\s+(\w+)\s*$", Opts)
            ' Any name that MariaDB does not list for the table, a misspelt one included, turns
            ' DROP CONSTRAINT into DROP PRIMARY KEY here, while Oracle rejects a constraint name
            ' the table does not have.
            If m.Success AndAlso primaryKeyOnly(m.Groups(1).Value, m.Groups(2).Value) Then
                Return New List(Of String) From {"ALTER TABLE " & m.Groups(1).Value & " DROP PRIMARY KEY"}
            End If

            m = Regex.Match(sql, "^\s*INSERT\s+ALL\s+(.*?)\s*SELECT\s+\*\s+FROM\s+DUAL\s*$", Opts)
            If m.Success Then
                Return SplitInsertAll(m.Groups(1).Value)
            End If

            Return New List(Of String) From {sql}
        End Function

        ''' <summary>Each INTO ... VALUES (...) of an INSERT ALL as an INSERT of its own.</summary>
        Private Function SplitInsertAll(body As String) As List(Of String)
            Dim result As New List(Of String)
            Dim current As New StringBuilder()
            For Each t As Match In Regex.Matches(body, "'(?:[^']|'')*'|\bINTO\b|[^'I]+|I", RegexOptions.IgnoreCase)
                If String.Equals(t.Value, "INTO", StringComparison.OrdinalIgnoreCase) Then
                    If current.ToString().Trim() <> "" Then result.Add("INSERT " & current.ToString())
                    current.Clear()
                End If
                current.Append(t.Value)
            Next
            If current.ToString().Trim() <> "" Then result.Add("INSERT " & current.ToString())
            ' Oracle refuses a multitable insert whose INTO clauses name more than 999 columns in all.
            If result.Sum(Function(s) SplitTopLevel(Regex.Match(s, "\(([^)]*)\)").Groups(1).Value).Count) > 999 Then
                Throw New InvalidOperationException("INSERT ALL with more than 999 target columns")
            End If
            Return result
        End Function

        ''' <summary>Splits at the commas that stand outside parentheses and string literals.</summary>
        Private Function SplitTopLevel(text As String) As List(Of String)
            Dim result As New List(Of String)
            Dim depth = 0
            Dim quoted = False
            Dim start = 0
            For i = 0 To text.Length - 1
                Select Case text(i)
                    Case "'"c : quoted = Not quoted
                    Case "("c : If Not quoted Then depth += 1
                    Case ")"c : If Not quoted Then depth -= 1
                    Case ","c
                        If Not quoted AndAlso depth = 0 Then
                            result.Add(text.Substring(start, i - start))
                            start = i + 1
                        End If
                End Select
            Next
            result.Add(text.Substring(start))
            Return result
        End Function
    End Module

End Namespace
