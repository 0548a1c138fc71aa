''' <summary>
''' Opens (and on first use creates) an Aggregation database in an SQLite file through the SQL
''' Server stand-in, adds a farm with its paddocks when they are named, and lists every farm.
''' Usage: Example.exe FILE [FARM [PADDOCK ...]]
''' </summary>
Module Program

    Function Main(ByVal args As String()) As Integer
        If args.Length = 0 Then
            Console.Error.WriteLine("Usage: Example.exe FILE [FARM [PADDOCK ...]]")
            Return 2
        End If
        Dim isNew As Boolean = Not IO.File.Exists(args(0))
        Using context As New AggregationDataContext(New SqlServer.StandInConnection("Data Source=" & args(0)))
            If isNew Then context.CreateDatabase()
            If args.Length > 1 Then
                Const userID As Integer = 1
                ' The database hands out each table's next ID for the user.
                Dim farmID As Integer = context.getUniqueIDByTable("Farm", "FarmID", userID).Single().Column1.Value
                Dim paddockID As Integer = context.getUniqueIDByTable("Paddock", "PaddockID", userID).Single().Column1.Value - 1
                Dim contactID As Integer = context.getUniqueIDByTable("Contact", "ContactID", userID).Single().Column1.Value
                Dim farm As New Farm With {.UserID = userID, .FarmID = farmID, .FarmName = args(1), .DateCreated = Date.Now, .DateModified = Date.Now,
                    .Contact = New Contact With {.UserID = userID, .ContactID = contactID, .Surname = args(1), .DateCreated = Date.Now, .DateModified = Date.Now}}
                For Each name As String In args.Skip(2)
                    paddockID += 1
                    farm.Paddocks.Add(New Paddock With {.PaddockID = paddockID, .PaddockName = name, .DateCreated = Date.Now, .DateModified = Date.Now})
                Next
                context.Farms.InsertOnSubmit(farm)
                context.SubmitChanges()
            End If
            For Each farm As Farm In context.Farms.OrderBy(Function(f) f.FarmID)
                Console.WriteLine(farm.FarmName)
                For Each paddock As Paddock In farm.Paddocks
                    Console.WriteLine("  " & paddock.PaddockName)
                Next
            Next
        End Using
        Return 0
    End Function

End Module
