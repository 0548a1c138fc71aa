Imports System.Data.Linq.Mapping

''' <summary>
''' Nullable columns get the sample of their underlying type.
''' </summary>
Public Class MappingRoundTripTests

    ''' <summary>A value for a column of this type; seed keeps rows apart.</summary>
    Private Shared Function Sample(ByVal type As Type, ByVal seed As Integer) As Object
        type = If(Nullable.GetUnderlyingType(type), type)
        Select Case type
            Case GetType(Integer) : Return seed
            Case GetType(Short) : Return CShort(seed)
            Case GetType(Long) : Return CLng(seed)
            Case GetType(String) : Return "v" & seed
            ' Seed 7 gives a fixed base moment plus seven days.
            Case GetType(Date) : Return New Date(2020, 1, 2, 3, 4, 5).AddDays(seed)
            ' Boolean and Guid samples ignore seed.
            Case GetType(Boolean) : Return True
            Case GetType(Decimal) : Return seed + 0.25D
            Case GetType(Double) : Return seed + 0.5
            Case GetType(Guid) : Return Guid.NewGuid()
            Case GetType(Data.Linq.Binary) : Return New Data.Linq.Binary(New Byte() {1, 2, CByte(seed)})
            Case GetType(Byte()) : Return New Byte() {3, 4, CByte(seed)}
        End Select
        ' Any other column type fails the test, naming the type.
        Throw New NotSupportedException(type.Name)
    End Function

    <Fact>
    Public Sub EveryKeyedTableRoundTripsARowAndEveryTableReads()
        Using db As New Database()
            Dim written As New Dictionary(Of MetaTable, Object)
            Using context As AggregationDataContext = db.Open()
                ' Only keyed tables are written, since LINQ to SQL cannot insert into a keyless
                ' table; every table is still read below.
                For Each table In context.Mapping.GetTables().Where(Function(t) t.RowType.IdentityMembers.Count > 0)
                    Dim row As Object = Activator.CreateInstance(table.RowType.Type)
                    ' Associations and database-generated members are left unset; every other
                    ' column gets seed 7, such as 7 for an Integer or "v7" for a String.
                    For Each member In table.RowType.PersistentDataMembers.Where(Function(m) Not m.IsAssociation AndAlso Not m.IsDbGenerated)
                        member.MemberAccessor.SetBoxedValue(row, Sample(member.Type, 7))
                    Next
                    context.GetTable(table.RowType.Type).InsertOnSubmit(row)
                    written(table) = row
                Next
                context.SubmitChanges()
            End Using
            ' A fresh context reads from the database instead of the instances the first one
            ' tracked.
            Using context As AggregationDataContext = db.Open()
                For Each table In context.Mapping.GetTables()
                    ' Each table's rows are read before unwritten tables are skipped, so every
                    ' mapping is materialized.
                    Dim rows = context.GetTable(table.RowType.Type).Cast(Of Object)().ToList()
                    If Not written.ContainsKey(table) Then Continue For
                    Dim row As Object = Assert.Single(rows)
                    ' Database-generated members are compared too, against the values on the
                    ' written instance.
                    For Each member In table.RowType.PersistentDataMembers.Where(Function(m) Not m.IsAssociation)
                        Dim expected As Object = member.MemberAccessor.GetBoxedValue(written(table))
                        ' The message names the differing table and column.
                        Assert.True(Object.Equals(expected, member.MemberAccessor.GetBoxedValue(row)), table.TableName & "." & member.Name)
                    Next
                Next
            End Using
        End Using
    End Sub

End Class
