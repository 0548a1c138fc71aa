''' <summary>
''' Stand-in for SQL Server: turns the T-SQL that LINQ to SQL sends into SQLite's. Only what the
''' library's jobs send is handled.
''' </summary>
Public Module TSql

    ''' <summary>EXEC @RETURN_VALUE = [dbo].[Name] @Arg = @p0, ... [OUTPUT]</summary>
    Public ReadOnly ExecPattern As New Regex("^\s*EXEC\s+(@RETURN_VALUE\s*=\s*)?(\[dbo\]\.)?\[(?<name>\w+)\](?<args>.*)$", RegexOptions.Singleline Or RegexOptions.IgnoreCase)

    Private ReadOnly StatementStart As New Regex("^(INSERT|UPDATE|DELETE|SELECT|EXEC|CREATE|ALTER|SET)\b", RegexOptions.IgnoreCase)

    ''' <summary>The batch's statements, rewritten for SQLite and joined by semicolons.</summary>
    Public Function Translate(ByVal batch As String) As String
        Dim statements As New List(Of String)
        For Each statement As String In Split(batch)
            statements.AddRange(TranslateStatement(statement))
        Next
        Return String.Join(";" & vbLf, statements)
    End Function

    ''' <summary>
    ''' LINQ to SQL puts no semicolons between the statements of a batch: each starts a line
    ''' with its keyword, while the lines of a clause and of a subquery do not (SET starts a
    ''' statement only outside an UPDATE).
    ''' </summary>
    Private Function Split(ByVal batch As String) As List(Of String)
        Dim statements As New List(Of String)
        For Each line As String In batch.Replace(vbCr, "").Split(CChar(vbLf))
            Dim keyword As Match = StatementStart.Match(line)
            Dim continuesUpdate As Boolean = keyword.Success AndAlso keyword.Value.ToUpperInvariant() = "SET" AndAlso statements.Count > 0 AndAlso statements.Last().StartsWith("UPDATE", StringComparison.OrdinalIgnoreCase)
            If statements.Count = 0 OrElse (keyword.Success AndAlso Not continuesUpdate) Then
                statements.Add(line)
            Else
                statements(statements.Count - 1) &= vbLf & line
            End If
        Next
        Return statements
    End Function

    Private Function TranslateStatement(ByVal statement As String) As IEnumerable(Of String)
        Dim text As String = Rewrite(statement).Trim()
        If text = "" OrElse Regex.IsMatch(text, "^(CREATE DATABASE|SET|ALTER TABLE)\b", RegexOptions.IgnoreCase) Then
            ' No databases to create, no session options; SQLite can't add foreign keys later.
            Return New String() {}
        End If
        If text.StartsWith("CREATE TABLE", StringComparison.OrdinalIgnoreCase) Then Return CreateTable(text)
        Dim top As Match = Regex.Match(text, "^SELECT TOP \((?<n>[^)]+)\)", RegexOptions.IgnoreCase)
        If top.Success Then text = "SELECT" & text.Substring(top.Length) & vbLf & "LIMIT " & top.Groups("n").Value
        Return New String() {text}
    End Function

    ''' <summary>The expressions that SQLite spells otherwise.</summary>
    Private Function Rewrite(ByVal text As String) As String
        text = Procedures.Inline(Regex.Replace(text, "\[dbo\]\.", "", RegexOptions.IgnoreCase))
        text = Regex.Replace(text, "SCOPE_IDENTITY\(\)", "last_insert_rowid()", RegexOptions.IgnoreCase)
        text = Regex.Replace(text, "@@ROWCOUNT", "changes()", RegexOptions.IgnoreCase)
        Dim at As Integer = text.IndexOf("CONVERT(", StringComparison.OrdinalIgnoreCase)
        While at >= 0
            ' CONVERT(type, expression) becomes CAST(expression AS affinity).
            Dim comma As Integer = Closing(text, at + 8, ","c)
            Dim close As Integer = Closing(text, comma + 1, ")"c)
            Dim type As String = text.Substring(at + 8, comma - at - 8).Trim()
            Dim expression As String = text.Substring(comma + 1, close - comma - 1).Trim()
            text = text.Substring(0, at) & "CAST(" & expression & " AS " & Affinity(type) & ")" & text.Substring(close + 1)
            at = text.IndexOf("CONVERT(", at, StringComparison.OrdinalIgnoreCase)
        End While
        Return text
    End Function

    ''' <summary>The index of the first character c at this depth of parentheses (else the end).</summary>
    Friend Function Closing(ByVal text As String, ByVal start As Integer, ByVal c As Char) As Integer
        Dim depth As Integer = 0
        For i As Integer = start To text.Length - 1
            If depth = 0 AndAlso text(i) = c Then Return i
            If text(i) = "("c Then depth += 1
            If text(i) = ")"c Then depth -= 1
        Next
        Return text.Length
    End Function

    Private Function Affinity(ByVal type As String) As String
        Select Case Regex.Match(type, "^\w+").Value.ToUpperInvariant()
            Case "INT", "BIGINT", "SMALLINT", "TINYINT", "BIT"
                Return "INTEGER"
            Case "FLOAT", "REAL"
                Return "REAL"
            Case "DECIMAL", "NUMERIC", "MONEY"
                Return "NUMERIC"
            Case Else
                Return "TEXT"
        End Select
    End Function

    ''' <summary>
    ''' A CREATE TABLE as SQLite takes it. An identity key becomes the rowid; an identity column
    ''' that is not the key gets the rowid when the insert gives it no value, and a rowversion a
    ''' new 8-byte value on every insert and update.
    ''' </summary>
    Private Function CreateTable(ByVal text As String) As IEnumerable(Of String)
        Dim table As String = Regex.Match(text, "^CREATE TABLE \[(\w+)\]", RegexOptions.IgnoreCase).Groups(1).Value
        Dim statements As New List(Of String)
        text = text.Replace("(MAX)", "")
        Dim identity As Match = Regex.Match(text, "\[(\w+)\] Int NOT NULL IDENTITY", RegexOptions.IgnoreCase)
        If identity.Success Then
            Dim column As String = identity.Groups(1).Value
            Dim key As New Regex(",\s*CONSTRAINT \[\w+\] PRIMARY KEY \(\[" & column & "\]\)", RegexOptions.IgnoreCase)
            If key.IsMatch(text) Then
                text = key.Replace(text, "").Replace(identity.Value, "[" & column & "] INTEGER PRIMARY KEY")
            Else
                text = text.Replace(identity.Value, "[" & column & "] Int NOT NULL DEFAULT 0")
                statements.Add(String.Format("CREATE TRIGGER [{0}_identity] AFTER INSERT ON [{0}] WHEN NEW.[{1}] = 0 BEGIN UPDATE [{0}] SET [{1}] = NEW.rowid WHERE rowid = NEW.rowid; END", table, column))
            End If
        End If
        Dim version As Match = Regex.Match(text, "\[(\w+)\] rowversion NOT NULL", RegexOptions.IgnoreCase)
        If version.Success Then
            text = text.Replace(version.Value, version.Value & " DEFAULT (randomblob(8))")
            statements.Add(String.Format("CREATE TRIGGER [{0}_rowversion] AFTER UPDATE ON [{0}] BEGIN UPDATE [{0}] SET [{1}] = randomblob(8) WHERE rowid = NEW.rowid; END", table, version.Groups(1).Value))
        End If
        statements.Insert(0, text)
        Return statements
    End Function

End Module
