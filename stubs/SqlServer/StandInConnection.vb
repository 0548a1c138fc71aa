''' <summary>
''' Stand-in for SQL Server: a connection that LINQ to SQL takes for a SQL Server 2008 one, and
''' that keeps its data in the SQLite file named by "Data Source=...".
''' </summary>
Public Class StandInConnection
    Inherits DbConnection

    Friend ReadOnly Sqlite As SqliteConnection

    Public Sub New(ByVal connectionString As String)
        Sqlite = New SqliteConnection(connectionString)
    End Sub

    Public Overrides Property ConnectionString As String
        Get
            Return Sqlite.ConnectionString
        End Get
        Set(ByVal value As String)
            Sqlite.ConnectionString = value
        End Set
    End Property

    Public Overrides ReadOnly Property Database As String
        Get
            Return "Aggregation"
        End Get
    End Property

    Public Overrides ReadOnly Property DataSource As String
        Get
            Return Sqlite.DataSource
        End Get
    End Property

    ''' <summary>SQL Server 2008 R2: LINQ to SQL picks its SQL dialect from this.</summary>
    Public Overrides ReadOnly Property ServerVersion As String
        Get
            Return "10.50.1600.1"
        End Get
    End Property

    Public Overrides ReadOnly Property State As ConnectionState
        Get
            Return Sqlite.State
        End Get
    End Property

    Public Overrides Sub Open()
        Sqlite.Open()
    End Sub

    Public Overrides Sub Close()
        Sqlite.Close()
    End Sub

    ''' <summary>The SQLite file is the one database.</summary>
    Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
    End Sub

    Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
        Return New StandInTransaction(Me, Sqlite.BeginTransaction())
    End Function

    Protected Overrides Function CreateDbCommand() As DbCommand
        Return New StandInCommand() With {.Connection = Me}
    End Function

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then Sqlite.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class
