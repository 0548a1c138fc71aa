Option Explicit On
Option Strict On

Imports System.Linq

''' <summary>
''' Module containing methods to convert a generic IEnumerable<T> into a
''' ADO.NET DataTable.
''' </summary>
''' <remarks></remarks>
Public Module ConvertDataTable

    ''' <summary>
    ''' Function to generate an ADO.NET DataTable from a generic IEnumerable. Note that
    ''' this function must be called with a delegate function that returns an Object array.
    ''' </summary>
    ''' <typeparam name="T">Underlying element type of the IEnumerable</typeparam>
    ''' <param name="varlist">The IEnumerable (of type T) to convert into an ADO.NET DataTable.</param>
    ''' <param name="fn">A delegate function that converts from the generic object into an Object array.</param>
    ''' <returns>An ADO.NET DataTable</returns>
    ''' <remarks></remarks>
    Public Function ToADOTable(Of T)(ByVal varlist As IEnumerable(Of T), ByVal fn As CreateRowDelegate(Of T)) As DataTable

        Dim result As New DataTable
        Dim properties As Reflection.PropertyInfo() = Nothing
        Dim row As DataRow

        ' Enumerate the items in the input collection and decompose them so we can retrieve the 
        ' properties of the underlying object.
        For Each item In varlist
            ' If the DataTable doesn't yet have a schema, build it now from the properties
            If properties Is Nothing Then
                ' The schema comes from the runtime type of the first item, not from T, so
                ' every later item must expose the same properties; a null first item throws
                ' here.
                properties = item.GetType.GetProperties
                For Each pi As Reflection.PropertyInfo In properties
                    Dim ptype As Type = pi.PropertyType
                    ' Handle nullable types here: Nullable(Of System.Int32) ~~ System.Int32
                    If (ptype.IsGenericType AndAlso ptype.GetGenericTypeDefinition Is GetType(Nullable(Of ))) Then
                        ' DataColumn does not accept Nullable types, so a Nullable(Of Double)
                        ' property becomes a Double column.
                        ptype = ptype.GetGenericArguments()(0)
                    End If

                    ' Create the DataTable column
                    result.Columns.Add(New DataColumn(pi.Name, ptype))
                Next
            End If

            ' Create a new DataTable row based on the input object's properties
            row = result.NewRow
            For Each pi As System.Reflection.PropertyInfo In properties
                ' A property that reads Nothing, such as an empty Nullable(Of Integer), is
                ' stored as DBNull.Value; the getter runs twice for each non-null value.
                row.Item(pi.Name) = If(pi.GetValue(item, Nothing) Is Nothing, DBNull.Value, pi.GetValue(item, Nothing))
            Next

            ' Add the new row to the DataTable.
            result.Rows.Add(row)
        Next

        ' An empty input yields a table with no columns and no rows.
        Return result
    End Function

    Public Delegate Function CreateRowDelegate(Of T)(ByVal t As T) As Object()

End Module
