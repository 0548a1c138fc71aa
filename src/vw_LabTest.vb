' Maps each row of the dbo.vw_LabTest view to a plain LINQ to SQL class for reading lab test data.
' It implements no change-notification interface, and no member is marked as a primary key. LINQ
' to SQL can therefore fill it from queries but rejects inserts, updates and deletes for it. Each
' setter only skips storing a value equal to the current one. Columns declared without NOT NULL
' use Nullable types or String, so a database NULL arrives as an empty Nullable or Nothing.
Imports System.Data.Linq.Mapping

'  Database View
<Table(Name:="dbo.vw_LabTest")> Public Partial Class vw_LabTest

    Private _UserID As Integer

    Private _LabTestID As Integer

    Private _TestTypeID As Integer

    Private _SampleDate As Date

    ''' <summary>
    ''' PlantingDate, AnalysisDate and ReceivedDate are nullable in the mapping, so they use
    ''' Nullable(Of Date). SampleDate is NOT NULL and stays a plain Date.
    ''' </summary>
    Private _PlantingDate As Nullable(Of Date)

    Private _Barcode As String

    Private _AnalysisDate As Nullable(Of Date)

    Private _ReceivedDate As Nullable(Of Date)

    Private _PurchaseOrderNo As String

    Private _PaddockSectionID As Nullable(Of Integer)

    Private _PaddockSectionName As String


#Region "Property Mapping"

    <Column(Storage:="_UserID", DbType:="Int NOT NULL")> Public Property UserID() As Integer
        Get
            Return Me._UserID
        End Get
        Set(ByVal value As Integer)
            ' With no events to suppress, this guard only skips a redundant assignment. The
            ' property behaves the same as a plain field write.
            If (Me._UserID <> value) Then
                Me._UserID = value
            End If
        End Set
    End Property

    <Column(Storage:="_LabTestID", DbType:="Int NOT NULL")> Public Property LabTestID() As Integer
        Get
            Return Me._LabTestID
        End Get
        Set(ByVal value As Integer)
            If (Me._LabTestID <> value) Then
                Me._LabTestID = value
            End If
        End Set
    End Property

    <Column(Storage:="_TestTypeID", DbType:="Int NOT NULL")> Public Property TestTypeID() As Integer
        Get
            Return Me._TestTypeID
        End Get
        Set(ByVal value As Integer)
            If (Me._TestTypeID <> value) Then
                Me._TestTypeID = value
            End If
        End Set
    End Property

    <Column(Storage:="_SampleDate", DbType:="DateTime NOT NULL")> Public Property SampleDate() As Date
        Get
            Return Me._SampleDate
        End Get
        Set(ByVal value As Date)
            If (Me._SampleDate <> value) Then
                Me._SampleDate = value
            End If
        End Set
    End Property

    <Column(Storage:="_PlantingDate", DbType:="DateTime")> Public Property PlantingDate() As Nullable(Of Date)
        Get
            Return Me._PlantingDate
        End Get
        Set(ByVal value As Nullable(Of Date))
            ' Nullable.Equals returns True when neither side has a value, so Nothing over Nothing
            ' is skipped. A date compared with Nothing returns False, so the new value is stored.
            If (Me._PlantingDate.Equals(value) = False) Then
                Me._PlantingDate = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The VarChar(20) length from the mapping is not checked by the setter. A longer string is
    ''' stored as given.
    ''' </summary>
    <Column(Storage:="_Barcode", DbType:="VarChar(20)")> Public Property Barcode() As String
        Get
            Return Me._Barcode
        End Get
        Set(ByVal value As String)
            ' The shared String.Equals compares ordinally and accepts Nothing on both sides, so
            ' "A1" and "a1" count as different.
            If (String.Equals(Me._Barcode, value) = False) Then
                Me._Barcode = value
            End If
        End Set
    End Property

    <Column(Storage:="_AnalysisDate", DbType:="DateTime")> Public Property AnalysisDate() As Nullable(Of Date)
        Get
            Return Me._AnalysisDate
        End Get
        Set(ByVal value As Nullable(Of Date))
            If (Me._AnalysisDate.Equals(value) = False) Then
                Me._AnalysisDate = value
            End If
        End Set
    End Property


    <Column(Storage:="_ReceivedDate", DbType:="DateTime")> Public Property ReceivedDate() As Nullable(Of Date)
        Get
            Return Me._ReceivedDate
        End Get
        Set(ByVal value As Nullable(Of Date))
            If (Me._ReceivedDate.Equals(value) = False) Then
                Me._ReceivedDate = value
            End If
        End Set
    End Property


    <Column(Storage:="_PurchaseOrderNo", DbType:="VarChar(20)")> Public Property PurchaseOrderNo() As String
            Get
                Return Me._PurchaseOrderNo
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._PurchaseOrderNo, value) = False) Then
                    Me._PurchaseOrderNo = value
                End If
            End Set
    End Property

    ''' <summary>
    ''' The section ID is a nullable Int in the mapping. A row without a paddock section yields an
    ''' ID with no value here.
    ''' </summary>
    <Column(Storage:="_PaddockSectionID", DbType:="Int")> Public Property PaddockSectionID() As Nullable(Of Integer)
        Get
            Return Me._PaddockSectionID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            If (Me._PaddockSectionID.Equals(value) = False) Then
                Me._PaddockSectionID = value
            End If
        End Set
    End Property

    <Column(Storage:="_PaddockSectionName", DbType:="VarChar(100)")> Public Property PaddockSectionName() As String
        Get
            Return Me._PaddockSectionName
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._PaddockSectionName, value) = False) Then
                Me._PaddockSectionName = value
            End If
        End Set
    End Property
#End Region

End Class
