''' <summary>
''' Stand-in for SQL Server: runs the database's procedures and functions, whose SQLite bodies
''' stand in Procedures.sql, one block a name ("--- Name @Param ..."), statements ending in ";".
''' </summary>
Public Module Procedures

    Private ReadOnly Bodies As Dictionary(Of String, Body) = Load()

    Private Class Body
        Public Parameters As String()
        Public Statements As String()
    End Class

    Private Function Load() As Dictionary(Of String, Body)
        Dim bodies As New Dictionary(Of String, Body)(StringComparer.OrdinalIgnoreCase)
        Using reader As New IO.StreamReader(GetType(Body).Assembly.GetManifestResourceStream("Procedures.sql"))
            For Each block As String In Regex.Split(reader.ReadToEnd(), "^--- ", RegexOptions.Multiline).Skip(1)
                Dim header As String() = block.Substring(0, block.IndexOf(vbLf)).Trim().Split(" "c)
                Dim text As String = Regex.Replace(block.Substring(block.IndexOf(vbLf)), "^--.*$", "", RegexOptions.Multiline)
                bodies(header(0)) = New Body With {.Parameters = header.Skip(1).ToArray(),
                    .Statements = Regex.Split(text, ";\s*$", RegexOptions.Multiline).Where(Function(s) s.Trim() <> "").ToArray()}
            Next
        End Using
        Return bodies
    End Function

    ''' <summary>
    ''' Puts each function's body in the place of its call, "[name](argument, ...)", with the
    ''' call's arguments in the place of the function's parameters.
    ''' </summary>
    Public Function Inline(ByVal text As String) As String
        Dim calls As New Regex("\[(\w+)\]\(")
        Dim found As Match = calls.Match(text)
        While found.Success
            Dim body As Body = Nothing
            If Bodies.TryGetValue(found.Groups(1).Value, body) Then
                Dim arguments As New List(Of String)
                Dim at As Integer = found.Index + found.Length
                Do
                    Dim [end] As Integer = Math.Min(TSql.Closing(text, at, ","c), TSql.Closing(text, at, ")"c))
                    If text.Substring(at, [end] - at).Trim() <> "" Then arguments.Add(text.Substring(at, [end] - at).Trim())
                    at = [end] + 1
                    If text([end]) = ")"c Then Exit Do
                Loop
                Dim sql As String = Regex.Replace(body.Statements(0), "@\w+", Function(m) If(Array.IndexOf(body.Parameters, m.Value) >= 0, arguments(Array.IndexOf(body.Parameters, m.Value)), m.Value))
                text = text.Substring(0, found.Index) & "(" & sql.Trim() & ")" & text.Substring(at)
            End If
            found = calls.Match(text, found.Index + 1)
        End While
        Return text
    End Function

    ''' <summary>
    ''' Runs the procedure that EXEC names, its arguments bound under the procedure's own
    ''' parameter names. A statement whose columns are all named "@..." sets those variables
    ''' (@RETURN_VALUE, the OUTPUT arguments, or variables of the body's own); the reader of the
    ''' last statement is the result.
    ''' </summary>
    Public Function Run(ByVal sqlite As SqliteConnection, ByVal exec As Match, ByVal parameters As SqlClient.SqlParameterCollection) As DbDataReader
        Dim name As String = exec.Groups("name").Value
        Dim body As Body = Nothing
        If Not Bodies.TryGetValue(name, body) Then Throw New StandInException("Could not find stored procedure 'dbo." & name & "'.")
        Dim variables As New Dictionary(Of String, Object) From {{"@RETURN_VALUE", 0}}
        Dim arguments As MatchCollection = Regex.Matches(exec.Groups("args").Value, "(?<name>@\w+)\s*=\s*(?<value>@\w+)(?<output>\s+OUTPUT)?", RegexOptions.IgnoreCase)
        For Each argument As Match In arguments
            variables(argument.Groups("name").Value) = parameters(argument.Groups("value").Value).Value
        Next
        Dim reader As SqliteDataReader = Nothing
        For Each statement As String In body.Statements
            If reader IsNot Nothing Then reader.Dispose()
            Dim command As SqliteCommand = sqlite.CreateCommand()
            command.CommandText = Regex.Replace(Inline(statement), "\{(@\w+)(\.(@\w+))?\}", Function(m) Identifier(sqlite, CStr(variables(m.Groups(1).Value)), If(m.Groups(3).Success, CStr(variables(m.Groups(3).Value)), Nothing)))
            For Each variable In variables
                command.Parameters.AddWithValue(variable.Key, variable.Value)
            Next
            reader = command.ExecuteReader()
            If reader.FieldCount > 0 AndAlso Enumerable.Range(0, reader.FieldCount).All(Function(i) reader.GetName(i).StartsWith("@")) AndAlso reader.Read() Then
                For i As Integer = 0 To reader.FieldCount - 1
                    variables(reader.GetName(i)) = reader.GetValue(i)
                Next
            End If
        Next
        If parameters.Contains("@RETURN_VALUE") Then parameters("@RETURN_VALUE").Value = Convert.ToInt32(variables("@RETURN_VALUE"))
        For Each argument As Match In arguments
            If argument.Groups("output").Success Then parameters(argument.Groups("value").Value).Value = variables(argument.Groups("name").Value)
        Next
        Return reader
    End Function

    ''' <summary>
    ''' A table name, or a column of that table, that came as an argument: used only as the
    ''' schema spells it, and refused when the schema has no such name.
    ''' </summary>
    Private Function Identifier(ByVal sqlite As SqliteConnection, ByVal table As String, ByVal column As String) As String
        Dim command As SqliteCommand = sqlite.CreateCommand()
        command.CommandText = "SELECT name FROM sqlite_master WHERE type = 'table' AND name = @table COLLATE NOCASE"
        command.Parameters.AddWithValue("@table", table)
        Dim found As Object = command.ExecuteScalar()
        If found Is Nothing Then Throw New StandInException("Invalid object name '" & table & "'.")
        If column Is Nothing Then Return "[" & CStr(found) & "]"
        command.CommandText = "SELECT name FROM pragma_table_info(@table) WHERE name = @column COLLATE NOCASE"
        command.Parameters.AddWithValue("@column", column)
        found = command.ExecuteScalar()
        If found Is Nothing Then Throw New StandInException("Invalid column name '" & column & "'.")
        Return "[" & CStr(found) & "]"
    End Function

End Module

''' <summary>Stand-in for SQL Server: the error that SQL Server reports.</summary>
Public Class StandInException
    Inherits DbException

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
End Class
