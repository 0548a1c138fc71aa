''' <summary>
''' Stand-in for SQL Server: runs the database's stored procedures.
''' </summary>
Public Module Procedures

    Public Function Run(ByVal sqlite As SqliteConnection, ByVal exec As Match, ByVal parameters As SqlClient.SqlParameterCollection) As DbDataReader
        Throw New StandInException("Could not find stored procedure 'dbo." & exec.Groups("name").Value & "'.")
    End Function

End Module

''' <summary>Stand-in for SQL Server: the error that SQL Server reports.</summary>
Public Class StandInException
    Inherits DbException

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
End Class
