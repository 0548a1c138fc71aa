''' <summary>
''' Stand-in for SQL Server: a transaction on the stand-in connection, carried out by SQLite.
''' </summary>
Public Class StandInTransaction
    Inherits DbTransaction

    Private ReadOnly _connection As StandInConnection
    Private ReadOnly _sqlite As SqliteTransaction

    Friend Sub New(ByVal connection As StandInConnection, ByVal sqlite As SqliteTransaction)
        _connection = connection
        _sqlite = sqlite
    End Sub

    Protected Overrides ReadOnly Property DbConnection As DbConnection
        Get
            ' Stays set after Commit or Rollback, unlike SqlTransaction, whose Connection then
            ' becomes null.
            Return _connection
        End Get
    End Property

    Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
        Get
            Return _sqlite.IsolationLevel
        End Get
    End Property

    Public Overrides Sub Commit()
        _sqlite.Commit()
    End Sub

    Public Overrides Sub Rollback()
        _sqlite.Rollback()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then _sqlite.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class
