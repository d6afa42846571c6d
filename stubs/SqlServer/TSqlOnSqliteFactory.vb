' Stand-in for SQL Server (not to be had here): an ADO.NET provider factory whose connections are
' Mono.Data.Sqlite's and whose commands hand their text on to SQLite with T-SQL's isnull( turned into
' SQLite's ifnull( (ISNULL is an SQLite keyword); nothing else is rewritten.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace SqlServerStandIn

    ''' <summary>
    ''' Factory methods not overridden here, such as CreateParameter, keep DbProviderFactory's
    ''' defaults and return Nothing, unlike SqlClientFactory.
    ''' </summary>
    Public NotInheritable Class TSqlOnSqliteFactory
        Inherits DbProviderFactory

        Public Shared ReadOnly Instance As New TSqlOnSqliteFactory

        Public Overrides Function CreateConnection() As DbConnection
            Return New SqliteConnection()
        End Function

        Public Overrides Function CreateCommand() As DbCommand
            Return New TSqlCommand()
        End Function

        Public Overrides Function CreateDataAdapter() As DbDataAdapter
            Return New SqliteDataAdapter()
        End Function
    End Class

    Public Class TSqlCommand
        Inherits DbCommand

        Private ReadOnly Inner As New SqliteCommand

        Public Overrides Property CommandText As String
            Get
                Return Inner.CommandText
            End Get
            Set(value As String)
                ' The rewrite also reaches into quoted strings and names, and all other T-SQL goes
                ' to SQLite unchanged. SQL Server itself gets the text as written.
                Inner.CommandText = Regex.Replace(value, "\bisnull\s*\(", "ifnull(", RegexOptions.IgnoreCase)
            End Set
        End Property

        Public Overrides Property CommandTimeout As Integer
            Get
                Return Inner.CommandTimeout
            End Get
            Set(value As Integer)
                Inner.CommandTimeout = value
            End Set
        End Property

        Public Overrides Property CommandType As CommandType
            Get
                Return Inner.CommandType
            End Get
            Set(value As CommandType)
                Inner.CommandType = value
            End Set
        End Property

        Public Overrides Property DesignTimeVisible As Boolean
            Get
                Return Inner.DesignTimeVisible
            End Get
            Set(value As Boolean)
                Inner.DesignTimeVisible = value
            End Set
        End Property

        Public Overrides Property UpdatedRowSource As UpdateRowSource
            Get
                Return Inner.UpdatedRowSource
            End Get
            Set(value As UpdateRowSource)
                Inner.UpdatedRowSource = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return Inner.Connection
            End Get
            Set(value As DbConnection)
                Inner.Connection = CType(value, SqliteConnection)
            End Set
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return Inner.Transaction
            End Get
            Set(value As DbTransaction)
                Inner.Transaction = CType(value, SqliteTransaction)
            End Set
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return Inner.Parameters
            End Get
        End Property

        Public Overrides Sub Cancel()
            Inner.Cancel()
        End Sub

        Public Overrides Sub Prepare()
            Inner.Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return Inner.CreateParameter()
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Return Inner.ExecuteReader(behavior)
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Return Inner.ExecuteNonQuery()
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Return Inner.ExecuteScalar()
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Inner.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
