''' <summary>
''' Builds the context's mapping over an unopened connection and checks that it holds one table for
''' each Table(Of T) property of the context, and that every association knows its member on the
''' other side.
''' </summary>
Public Class MappingTests

    <Fact>
    Public Sub EveryTableLoadsIntoTheMappingWithBothSidesOfItsAssociations()
        Using context As New AggregationDataContext(New Data.SqlClient.SqlConnection())
            Dim tableProperties = GetType(AggregationDataContext).GetProperties().Where(Function(p) p.PropertyType.IsGenericType AndAlso p.PropertyType.GetGenericTypeDefinition() Is GetType(Data.Linq.Table(Of )))
            Dim tables = context.Mapping.GetTables().ToList()
            Assert.Equal(tableProperties.Count(), tables.Count)
            For Each association In tables.SelectMany(Function(t) t.RowType.Associations)
                Assert.True(association.OtherMember IsNot Nothing, association.ThisMember.DeclaringType.Name & "." & association.ThisMember.Name)
            Next
        End Using
    End Sub

End Class
