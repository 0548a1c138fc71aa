''' <summary>
''' Stand-in for SQL Server: a command whose T-SQL is rewritten for SQLite (TSql) and run on the
''' stand-in connection's file; an EXEC runs the procedure's body (Procedures).
''' </summary>
Public Class StandInCommand
    Inherits DbCommand

    ''' <summary>
    ''' SQL Server's own parameter class, which takes the Output and InputOutput directions that
    ''' LINQ to SQL sets.
    ''' </summary>
    Private ReadOnly _parameters As SqlClient.SqlParameterCollection = New SqlClient.SqlCommand().Parameters

    Public Overrides Property CommandText As String
    Public Overrides Property CommandTimeout As Integer
    Public Overrides Property CommandType As CommandType
    Public Overrides Property DesignTimeVisible As Boolean
    Public Overrides Property UpdatedRowSource As UpdateRowSource
    Protected Overrides Property DbConnection As DbConnection
    Protected Overrides Property DbTransaction As DbTransaction

    Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
        Get
            Return _parameters
        End Get
    End Property

    Protected Overrides Function CreateDbParameter() As DbParameter
        Return New SqlClient.SqlParameter()
    End Function

    Public Overrides Sub Cancel()
    End Sub

    Public Overrides Sub Prepare()
    End Sub

    Public Overrides Function ExecuteNonQuery() As Integer
        Using reader As DbDataReader = ExecuteDbDataReader(CommandBehavior.Default)
            While reader.NextResult()
            End While
            Return reader.RecordsAffected
        End Using
    End Function

    Public Overrides Function ExecuteScalar() As Object
        Using reader As DbDataReader = ExecuteDbDataReader(CommandBehavior.Default)
            Return If(reader.Read(), reader.GetValue(0), Nothing)
        End Using
    End Function

    Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
        Dim sqlite As SqliteConnection = DirectCast(Connection, StandInConnection).Sqlite
        Dim exec As Match = TSql.ExecPattern.Match(CommandText)
        If exec.Success Then Return Procedures.Run(sqlite, exec, _parameters)
        Dim command As SqliteCommand = sqlite.CreateCommand()
        command.CommandText = TSql.Translate(CommandText)
        ' A batch with nothing for SQLite to do (CREATE DATABASE) still gives an empty result.
        If command.CommandText = "" Then command.CommandText = "SELECT NULL WHERE 0"
        For Each parameter As SqlClient.SqlParameter In _parameters
            command.Parameters.AddWithValue(parameter.ParameterName, parameter.Value)
        Next
        Return command.ExecuteReader(behavior)
    End Function
End Class
