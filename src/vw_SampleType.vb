' Maps the dbo.vw_SampleTypes view to a two-column class pairing an integer ID with its text,
' without change notification.
Imports System.Data.Linq.Mapping

'  Database View

<Table(Name:="dbo.vw_SampleTypes")> Public Partial Class vw_SampleType

    Private _SampleTypeID As Integer

    Private _SampleType As String

#Region "Property Mapping"

    ''' <summary>
    ''' IsDbGenerated with AutoSync.Always marks the ID as produced by the database. LINQ to SQL
    ''' reads it back from the database rather than writing it.
    ''' </summary>
    <Column(Storage:="_SampleTypeID", AutoSync:=AutoSync.Always, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=True)> Public Property SampleTypeID() As Integer
        Get
            Return Me._SampleTypeID
        End Get
        Set(ByVal value As Integer)
            If (Me._SampleTypeID <> value) Then
                Me._SampleTypeID = value
            End If
        End Set
    End Property

    <Column(Storage:="_SampleType", DbType:="VarChar(50)")> Public Property SampleType() As String
        Get
            Return Me._SampleType
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._SampleType, value) = False) Then
                Me._SampleType = value
            End If
        End Set
    End Property

#End Region

End Class
   
