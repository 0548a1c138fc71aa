''' <summary>An SQLite file for one test, opened through the SQL Server stand-in.</summary>
Public Class Database
    Implements IDisposable

    Public ReadOnly File As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".db")

    Public Sub New()
        Using context As AggregationDataContext = Open()
            context.CreateDatabase()
        End Using
    End Sub

    ''' <summary>A fresh context on the file, as a caller joins one.</summary>
    Public Function Open() As AggregationDataContext
        Return New AggregationDataContext(New SqlServer.StandInConnection("Data Source=" & File))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        IO.File.Delete(File)
    End Sub
End Class
