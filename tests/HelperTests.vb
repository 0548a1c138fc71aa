''' <summary>
''' Checks that ConnectionHelper.AggregationConnection returns the default context's connection
''' string when no Aggregation entry is configured, and the configured string when one is. Also
''' checks that ConvertDataTable.ToADOTable turns a list into a DataTable with one column per
''' property and one row per item.
''' </summary>
Public Class ConnectionHelperTests

    <Fact>
    Public Sub WithoutAnAggregationEntryTheDefaultContextsStringIsReturned()
        ' The expected value comes from a context built with no arguments, so the helper must
        ' agree with that default.
        Dim expected As String = New AggregationDataContext().Connection.ConnectionString
        Assert.EndsWith("MSSQLSERVER2012;Initial Catalog=Aggregation;Persist Security Info=True;User ID=dbuser", expected)
        Assert.Equal(expected, ConnectionHelper.AggregationConnection)
    End Sub

    <Fact>
    Public Sub TheAggregationEntryOfTheConfigFileIsReturned()
        Dim config As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(config, "<?xml version=""1.0""?><configuration><connectionStrings>" &
                             "<add name=""Aggregation"" connectionString=""Data Source=from-config.db""/>" &
                             "</connectionStrings></configuration>")
        ' An AppDomain's configuration file is fixed when the domain is created, so a new domain
        ' is made with the temporary file as its configuration.
        Dim setup As New AppDomainSetup() With {.ApplicationBase = AppDomain.CurrentDomain.BaseDirectory, .ConfigurationFile = config}
        Dim domain As AppDomain = AppDomain.CreateDomain("config", Nothing, setup)
        Try
            ' DoCallBack runs the shared method inside the new domain, and the string comes back
            ' through SetData and GetData.
            domain.DoCallBack(AddressOf ReadAggregationConnection)
            Assert.Equal("Data Source=from-config.db", domain.GetData("connection"))
        Finally
            ' The domain is unloaded before the file it was configured with is deleted.
            AppDomain.Unload(domain)
            IO.File.Delete(config)
        End Try
    End Sub

    Private Shared Sub ReadAggregationConnection()
        AppDomain.CurrentDomain.SetData("connection", ConnectionHelper.AggregationConnection)
    End Sub

End Class

Public Class ConvertDataTableTests

    <Fact>
    Public Sub ItemsBecomeRowsWithNullableColumnsAsTheirUnderlyingType()
        Dim items As New List(Of UserDataUploadHistory) From {
            New UserDataUploadHistory() With {.UserID = 7, .ClientFileName = "north.bpm", .IsProcessed = True},
            New UserDataUploadHistory() With {.UserID = 8}}
        Dim table As DataTable = ConvertDataTable.ToADOTable(items, Nothing)
        Assert.Equal(GetType(UserDataUploadHistory).GetProperties().Select(Function(p) p.Name), table.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
        ' The second item leaves IsProcessed unset and it reads back as DBNull, so the property is
        ' nullable, yet the column still has the underlying Boolean type.
        Assert.Equal(GetType(Boolean), table.Columns("IsProcessed").DataType)
        Assert.Equal(2, table.Rows.Count)
        Assert.Equal({7, 8}, table.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("UserID"))))
        Assert.Equal(True, table.Rows(0)("IsProcessed"))
        Assert.Equal("north.bpm", table.Rows(0)("ClientFileName"))
        Assert.Equal(DBNull.Value, table.Rows(1)("IsProcessed"))
        Assert.Equal(DBNull.Value, table.Rows(1)("ClientFileName"))
    End Sub

    <Fact>
    Public Sub NoItemsGiveATableWithNoColumnsAndNoRows()
        ' Unlike a list with items, an empty one gives no columns at all, so a caller cannot read
        ' the schema from an empty result.
        Dim table As DataTable = ConvertDataTable.ToADOTable(New List(Of UserDataUploadHistory)(), Nothing)
        Assert.Equal(0, table.Columns.Count)
        Assert.Equal(0, table.Rows.Count)
    End Sub

End Class
