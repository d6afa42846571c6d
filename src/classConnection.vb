Imports System.Configuration

Module ConnectionSettings

    Public ConnectionFactory As DbProviderFactory
    Public ConnectionStringFormat As String

    ''' <summary>
    ''' Reads the product's entry in App.config's connectionStrings: its provider, and its connection
    ''' string with {0} where the database name goes.
    ''' </summary>
    Public Sub initializeConnectionObject(ByVal productName As String)
        Dim entry As ConnectionStringSettings = ConfigurationManager.ConnectionStrings(productName)
        ConnectionFactory = DbProviderFactories.GetFactory(entry.ProviderName)
        ConnectionStringFormat = entry.ConnectionString
    End Sub

End Module

Public Class classConnection

    Private ReadOnly con As DbConnection

    Public Sub New(ByVal dbName As String)
        con = ConnectionFactory.CreateConnection()
        con.ConnectionString = String.Format(ConnectionStringFormat, dbName)
        con.Open()
    End Sub

    Private Function NewCommand(ByVal sql As String, ByVal trans As DbTransaction) As DbCommand
        Dim cmd As DbCommand = ConnectionFactory.CreateCommand()
        cmd.Connection = con
        cmd.Transaction = trans
        cmd.CommandText = sql
        Return cmd
    End Function

    Public Function GetDataTable(ByVal sql As String, ByVal trans As DbTransaction) As DataTable
        Dim dt As New DataTable
        Using cmd As DbCommand = NewCommand(sql, trans), da As DbDataAdapter = ConnectionFactory.CreateDataAdapter()
            da.SelectCommand = cmd
            da.Fill(dt)
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' The first value of the first row. With zeroWhenEmpty, no row or a NULL gives 0, so that a
    ''' count can be compared with a number.
    ''' </summary>
    Public Function GetValueFromTbl(ByVal sql As String, ByVal zeroWhenEmpty As Boolean, ByVal trans As DbTransaction, ByVal timeout As Integer) As Object
        Using cmd As DbCommand = NewCommand(sql, trans)
            cmd.CommandTimeout = timeout
            Dim value As Object = cmd.ExecuteScalar()
            If zeroWhenEmpty AndAlso (value Is Nothing OrElse IsDBNull(value)) Then Return 0
            Return value
        End Using
    End Function

End Class
