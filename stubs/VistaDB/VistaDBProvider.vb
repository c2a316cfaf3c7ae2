' Stand-in for VistaDB's ADO.NET provider (VistaDB.Provider) and its VistaDBType enum. It hands the
' work to SQLite through Mono.Data.Sqlite. Only the members this project calls, on top of
' System.Data.Common, whose DbDataAdapter does the filling and the row-by-row updating.
Imports System.Data.Common
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Public Enum VistaDBType
    Int
    NVarChar
    Money
    DateTime
    VarChar
    Text
    [Decimal]
    Bit
    NChar
End Enum

Namespace Provider

    Public Class VistaDBConnection
        Inherits DbConnection
        Private _connection As SqliteConnection

        Public Overrides Property ConnectionString() As String
        Public Overrides ReadOnly Property Database() As String = String.Empty
        Public Overrides ReadOnly Property DataSource() As String = String.Empty
        Public Overrides ReadOnly Property ServerVersion() As String = String.Empty

        Friend ReadOnly Property Sqlite() As SqliteConnection
            Get
                Return _connection
            End Get
        End Property

        Public Overrides ReadOnly Property State() As ConnectionState
            Get
                Return If(_connection Is Nothing, ConnectionState.Closed, _connection.State)
            End Get
        End Property

        ' Opens the file named by Data Source; Open Mode is not passed on, SQLite locks the file itself.
        Public Overrides Sub Open()
            Dim builder As New DbConnectionStringBuilder
            Dim file As Object = Nothing
            Try
                builder.ConnectionString = ConnectionString
            Catch ex As ArgumentException
            End Try
            If Not builder.TryGetValue("Data Source", file) OrElse CStr(file).Trim() = String.Empty Then
                Throw New InvalidOperationException("VistaDBConnection: the connection string """ & ConnectionString & """ names no Data Source.")
            End If
            ' Only Data Source reaches SQLite. Every other key in the connection string is
            ' dropped, not just Open Mode, including a password that VistaDB would use to open an
            ' encrypted database.
            _connection = New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = CStr(file).Replace("\"c, IO.Path.DirectorySeparatorChar)}.ToString())
            _connection.Open()
        End Sub

        Public Overrides Sub Close()
            If _connection IsNot Nothing Then _connection.Close()
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            ' Transactions always throw NotSupportedException in this stub, while VistaDB's own
            ' connection can begin them. Code that calls BeginTransaction fails here.
            Throw New NotSupportedException()
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New VistaDBCommand(Nothing, Me)
        End Function
    End Class

    Public Class VistaDBCommand
        Inherits DbCommand
        Private ReadOnly _parameters As New VistaDBParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal commandText As String, ByVal connection As VistaDBConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        Public Overrides Property CommandText() As String
        Public Overrides Property CommandTimeout() As Integer
        Public Overrides Property CommandType() As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible() As Boolean
        Public Overrides Property UpdatedRowSource() As UpdateRowSource
        Protected Overrides Property DbTransaction() As DbTransaction
        Public Shadows Property Connection() As VistaDBConnection

        Protected Overrides Property DbConnection() As DbConnection
            Get
                Return Connection
            End Get
            Set(ByVal value As DbConnection)
                Connection = CType(value, VistaDBConnection)
            End Set
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection() As DbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        ' SQLite gets @@IDENTITY as last_insert_rowid(), and each parameter under the name as the
        ' text spells it (names match regardless of case; SQLite's binding does not).
        Private Function CreateSqliteCommand() As SqliteCommand
            Dim sql As String = Regex.Replace(CommandText, "@@IDENTITY\b", "last_insert_rowid()", RegexOptions.IgnoreCase)
            Dim command As New SqliteCommand(sql, Connection.Sqlite)
            For Each parameter As VistaDBParameter In _parameters
                Dim spelled As Match = Regex.Match(sql, "@" & Regex.Escape(parameter.ParameterName.TrimStart("@"c)) & "\b", RegexOptions.IgnoreCase)
                If spelled.Success Then command.Parameters.Add(New SqliteParameter(spelled.Value, If(parameter.Value, DBNull.Value)))
            Next
            Return command
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Using command As SqliteCommand = CreateSqliteCommand()
                Return command.ExecuteNonQuery()
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using command As SqliteCommand = CreateSqliteCommand()
                Return command.ExecuteScalar()
            End Using
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Return CreateSqliteCommand().ExecuteReader(behavior)
        End Function

        Public Overrides Sub Cancel()
            Throw New NotSupportedException()
        End Sub

        Public Overrides Sub Prepare()
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            ' Because this throws, DbCommand.CreateParameter fails in this stub, while a
            ' provider's command normally returns a new parameter of its own type. Callers must
            ' construct VistaDBParameter directly and add it to Parameters.
            Throw New NotSupportedException()
        End Function
    End Class

    ' The values carry their own types to SQLite, so dbType and size are not needed there.
    Public Class VistaDBParameter
        Inherits DbParameter

        Public Sub New(ByVal parameterName As String, ByVal value As Object)
            Me.ParameterName = parameterName
            Me.Value = value
        End Sub

        Public Sub New(ByVal parameterName As String, ByVal dbType As VistaDBType, ByVal size As Integer, ByVal sourceColumn As String)
            ' The VistaDBType argument is not stored anywhere, so DbType stays Object. VistaDB's
            ' own parameter keeps the type it is given.
            Me.New(parameterName, dbType, size, ParameterDirection.Input, False, sourceColumn, DataRowVersion.Current, Nothing)
        End Sub

        Public Sub New(ByVal parameterName As String, ByVal dbType As VistaDBType, ByVal size As Integer, ByVal direction As ParameterDirection, ByVal isNullable As Boolean, ByVal sourceColumn As String, ByVal sourceVersion As DataRowVersion, ByVal value As Object)
            Me.New(parameterName, value)
            Me.Size = size
            Me.Direction = direction
            Me.IsNullable = isNullable
            Me.SourceColumn = sourceColumn
            Me.SourceVersion = sourceVersion
        End Sub

        Public Overrides Property DbType() As DbType = DbType.Object
        Public Overrides Property Direction() As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable() As Boolean
        Public Overrides Property ParameterName() As String
        Public Overrides Property Size() As Integer
        Public Overrides Property SourceColumn() As String
        Public Overrides Property SourceColumnNullMapping() As Boolean
        Public Overrides Property SourceVersion() As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value() As Object

        Public Overrides Sub ResetDbType()
            DbType = DbType.Object
        End Sub
    End Class

    Friend Class VistaDBParameterCollection
        Inherits DbParameterCollection
        Private ReadOnly _list As New ArrayList

        Public Overrides ReadOnly Property Count() As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot() As Object
            Get
                Return _list.SyncRoot
            End Get
        End Property

        Public Overrides Function Add(ByVal value As Object) As Integer
            Return _list.Add(value)
        End Function

        Public Overrides Sub AddRange(ByVal values As Array)
            _list.AddRange(values)
        End Sub

        Public Overrides Sub Clear()
            _list.Clear()
        End Sub

        Public Overrides Function Contains(ByVal value As Object) As Boolean
            Return _list.Contains(value)
        End Function

        Public Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            _list.CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return _list.GetEnumerator()
        End Function

        Protected Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return CType(_list(index), DbParameter)
        End Function

        Protected Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            Return GetParameter(IndexOf(parameterName))
        End Function

        Public Overrides Function IndexOf(ByVal value As Object) As Integer
            Return _list.IndexOf(value)
        End Function

        Public Overrides Function IndexOf(ByVal parameterName As String) As Integer
            For i As Integer = 0 To _list.Count - 1
                If String.Equals(GetParameter(i).ParameterName, parameterName, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Return -1
        End Function

        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            _list.Insert(index, value)
        End Sub

        Public Overrides Sub Remove(ByVal value As Object)
            _list.Remove(value)
        End Sub

        Public Overrides Sub RemoveAt(ByVal index As Integer)
            _list.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(ByVal parameterName As String)
            _list.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            _list(index) = value
        End Sub

        Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            _list(IndexOf(parameterName)) = value
        End Sub
    End Class

    Public Class VistaDBDataAdapter
        Inherits DbDataAdapter

        Public Event RowUpdated(ByVal sender As Object, ByVal e As VistaDBRowUpdatedEventArgs)

        Public Shadows Property SelectCommand() As VistaDBCommand
            Get
                Return CType(MyBase.SelectCommand, VistaDBCommand)
            End Get
            Set(ByVal value As VistaDBCommand)
                MyBase.SelectCommand = value
            End Set
        End Property

        Protected Overrides Function CreateRowUpdatedEvent(ByVal dataRow As DataRow, ByVal command As IDbCommand, ByVal statementType As StatementType, ByVal tableMapping As DataTableMapping) As RowUpdatedEventArgs
            Return New VistaDBRowUpdatedEventArgs(dataRow, command, statementType, tableMapping)
        End Function

        Protected Overrides Sub OnRowUpdated(ByVal value As RowUpdatedEventArgs)
            RaiseEvent RowUpdated(Me, CType(value, VistaDBRowUpdatedEventArgs))
        End Sub
    End Class

    Public Class VistaDBRowUpdatedEventArgs
        Inherits RowUpdatedEventArgs

        Public Sub New(ByVal dataRow As DataRow, ByVal command As IDbCommand, ByVal statementType As StatementType, ByVal tableMapping As DataTableMapping)
            MyBase.New(dataRow, command, statementType, tableMapping)
        End Sub
    End Class

End Namespace
