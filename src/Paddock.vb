' Maps one row of dbo.Paddock for LINQ to SQL and notifies listeners before and after property
' changes. A paddock is the child of a Farm through FarmID and UserID. It is the parent of
' ManagementZone and RecommendationLanviNoPaddock rows, which it matches on PaddockID and UserID
' rather than on the identity CentralPaddockID. The Farm property keeps the key fields and the
' farm's Paddocks collection in step, while the two child collections call attach and detach
' handlers that set or clear each child's Paddock reference. Column setters skip unchanged values
' and otherwise raise PropertyChanging, store the field, then raise PropertyChanged.
Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping


<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.Paddock")> _
Public Class Paddock
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Shared, reused args with an empty name: PropertyChanging tells listeners that this paddock
    ''' is about to change, not which property.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _CentralPaddockID As Integer

    Private _UserID As Integer

    Private _PaddockID As Integer

    Private _FarmID As Integer

    Private _PaddockName As String

    Private _GeneralNotes As String

    Private _FertilizerNotes As String

    Private _Area As System.Nullable(Of Double)

    Private _UniqueRefGlobal As System.Nullable(Of System.Guid)

    Private _UniqueRefLocal As System.Guid

    Private _DateCreated As Date

    Private _DateModified As Date

    Private _UpdateVer As System.Data.Linq.Binary

    Private _OrderID As Integer

    Private _IsActive As System.Nullable(Of Boolean)

    ''' <summary>
    ''' Child rows matched on PaddockID and UserID; adding to or removing from this set runs
    ''' attach_ManagementZones or detach_ManagementZones.
    ''' </summary>
    Private _ManagementZones As EntitySet(Of ManagementZone)

    Private _RecommendationLanviNoPaddocks As EntitySet(Of RecommendationLanviNoPaddock)

    ''' <summary>
    ''' Parent farm; while it is loaded or assigned, FarmID and UserID can change only through the
    ''' Farm property.
    ''' </summary>
    Private _Farm As EntityRef(Of Farm)

    Public Sub New()
        MyBase.New()
        ' The callbacks are wired here, so each add or remove on either set updates the child's
        ' Paddock reference.
        Me._ManagementZones = New EntitySet(Of ManagementZone)(AddressOf Me.attach_ManagementZones, AddressOf Me.detach_ManagementZones)
        Me._RecommendationLanviNoPaddocks = New EntitySet(Of RecommendationLanviNoPaddock)(AddressOf Me.attach_RecommendationLanviNoPaddocks, AddressOf Me.detach_RecommendationLanviNoPaddocks)
        Me._Farm = New EntityRef(Of Farm)
    End Sub

    ''' <summary>
    ''' Identity key filled by the database and read back after insert by AutoSync.OnInsert. Neither
    ''' child association uses it; both join on PaddockID instead.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralPaddockID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property CentralPaddockID As Integer
        Get
            Return Me._CentralPaddockID
        End Get
        Set
            If ((Me._CentralPaddockID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._CentralPaddockID = value
                Me.SendPropertyChanged("CentralPaddockID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property UserID As Integer
        Get
            Return Me._UserID
        End Get
        Set
            If ((Me._UserID = value) = false) Then
                ' UserID is part of the Farm key and both child keys. Once the farm reference is
                ' loaded or assigned, a different value throws
                ' ForeignKeyReferenceAlreadyHasValueException, so reassign Farm to move the
                ' paddock.
                If Me._Farm.HasLoadedOrAssignedValue Then
                    Throw New Global.System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No guard here: PaddockID is not part of the Farm key, so it can change while a farm is
    ''' attached, even though the child collections join on it.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PaddockID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property PaddockID As Integer
        Get
            Return Me._PaddockID
        End Get
        Set
            If ((Me._PaddockID = value) = false) Then
                Me.SendPropertyChanging
                Me._PaddockID = value
                Me.SendPropertyChanged("PaddockID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FarmID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property FarmID As Integer
        Get
            Return Me._FarmID
        End Get
        Set
            If ((Me._FarmID = value) = false) Then
                ' Second half of the composite Farm key; same guard as UserID.
                If Me._Farm.HasLoadedOrAssignedValue Then
                    Throw New Global.System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._FarmID = value
                Me.SendPropertyChanged("FarmID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PaddockName", DbType:="VarChar(100) NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)> _
    Public Property PaddockName As String
        Get
            Return Me._PaddockName
        End Get
        Set
            ' String.Equals is ordinal and case-sensitive and treats two Nothing values as equal.
            ' Renaming "north" to "North" raises both events, while Nothing to Nothing raises
            ' none.
            If (String.Equals(Me._PaddockName, value) = false) Then
                Me.SendPropertyChanging
                Me._PaddockName = value
                Me.SendPropertyChanged("PaddockName")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GeneralNotes", DbType:="Text", UpdateCheck:=UpdateCheck.Never)> _
    Public Property GeneralNotes As String
        Get
            Return Me._GeneralNotes
        End Get
        Set
            If (String.Equals(Me._GeneralNotes, value) = false) Then
                Me.SendPropertyChanging
                Me._GeneralNotes = value
                Me.SendPropertyChanged("GeneralNotes")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FertilizerNotes", DbType:="Text", UpdateCheck:=UpdateCheck.Never)> _
    Public Property FertilizerNotes As String
        Get
            Return Me._FertilizerNotes
        End Get
        Set
            If (String.Equals(Me._FertilizerNotes, value) = false) Then
                Me.SendPropertyChanging
                Me._FertilizerNotes = value
                Me.SendPropertyChanged("FertilizerNotes")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Area", DbType:="Float", UpdateCheck:=UpdateCheck.Never)> _
    Public Property Area As System.Nullable(Of Double)
        Get
            Return Me._Area
        End Get
        Set
            ' Nullable Equals treats two empty values as equal and compares present values with
            ' Double.Equals. So NaN to NaN raises nothing, while Nothing to 0.0 raises both
            ' events.
            If (Me._Area.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Area = value
                Me.SendPropertyChanged("Area")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UniqueRefGlobal", DbType:="UniqueIdentifier", UpdateCheck:=UpdateCheck.Never)> _
    Public Property UniqueRefGlobal As System.Nullable(Of System.Guid)
        Get
            Return Me._UniqueRefGlobal
        End Get
        Set
            ' Same Nullable comparison: clearing a set Guid to Nothing counts as a change.
            If (Me._UniqueRefGlobal.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._UniqueRefGlobal = value
                Me.SendPropertyChanged("UniqueRefGlobal")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UniqueRefLocal", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property UniqueRefLocal As System.Guid
        Get
            Return Me._UniqueRefLocal
        End Get
        Set
            If ((Me._UniqueRefLocal = value) = false) Then
                Me.SendPropertyChanging
                Me._UniqueRefLocal = value
                Me.SendPropertyChanged("UniqueRefLocal")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateCreated", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property DateCreated As Date
        Get
            Return Me._DateCreated
        End Get
        Set
            ' Date <> compares ticks only, so two values with the same ticks but a different Kind
            ' count as equal and raise nothing.
            If (Me._DateCreated <> value) Then
                Me.SendPropertyChanging
                Me._DateCreated = value
                Me.SendPropertyChanged("DateCreated")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateModified", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property DateModified As Date
        Get
            Return Me._DateModified
        End Get
        Set
            If (Me._DateModified <> value) Then
                Me.SendPropertyChanging
                Me._DateModified = value
                Me.SendPropertyChanged("DateModified")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Database rowversion used as the concurrency token; AutoSync.Always replaces it after each
    ''' insert and update, so a value set in code does not last.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UpdateVer", AutoSync:=AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=false, IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)> _
    Public Property UpdateVer As Global.System.Data.Linq.Binary
        Get
            Return Me._UpdateVer
        End Get
        Set
            If (Object.Equals(Me._UpdateVer, value) = false) Then
                Me.SendPropertyChanging
                Me._UpdateVer = value
                Me.SendPropertyChanged("UpdateVer")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OrderID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property OrderID As Integer
        Get
            Return Me._OrderID
        End Get
        Set
            If ((Me._OrderID = value) = false) Then
                Me.SendPropertyChanging
                Me._OrderID = value
                Me.SendPropertyChanged("OrderID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the only column in this type whose mapping omits UpdateCheck.Never.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IsActive", DbType:="Bit NULL")> _
    Public Property IsActive As System.Nullable(Of Boolean)
        Get
            Return Me._IsActive
        End Get
        Set
            If (Me._IsActive.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._IsActive = value
                Me.SendPropertyChanged("IsActive")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Keys are listed as PaddockID,UserID here and UserID,PaddockID on the next association. Each
    ''' list is matched position by position against the child's columns of the same names.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Paddock_ManagementZone", Storage:="_ManagementZones", ThisKey:="PaddockID,UserID", OtherKey:="PaddockID,UserID")> _
    Public Property ManagementZones As EntitySet(Of ManagementZone)
        Get
            Return Me._ManagementZones
        End Get
        Set
            ' Assign replaces the contents but keeps the same set object, and with it the
            ' callbacks wired in the constructor.
            Me._ManagementZones.Assign(value)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Paddock_RecommendationLanviNoPaddock", Storage:="_RecommendationLanviNoPaddocks", ThisKey:="UserID,PaddockID", OtherKey:="UserID,PaddockID")> _
    Public Property RecommendationLanviNoPaddocks As EntitySet(Of RecommendationLanviNoPaddock)
        Get
            Return Me._RecommendationLanviNoPaddocks
        End Get
        Set
            Me._RecommendationLanviNoPaddocks.Assign(value)
        End Set
    End Property

    ''' <summary>
    ''' IsForeignKey marks the paddock as the child; the farm is found by the pair FarmID and
    ''' UserID.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Farm_Paddock", Storage:="_Farm", ThisKey:="FarmID,UserID", OtherKey:="FarmID,UserID", IsForeignKey:=true)> _
    Public Property Farm As Farm
        Get
            Return Me._Farm.Entity
        End Get
        Set
            Dim previousValue As Aggregation.Linq.Farm = Me._Farm.Entity
            ' Also runs when the reference was never loaded or assigned, so even assigning Nothing
            ' to a new paddock marks it assigned and locks FarmID and UserID against direct
            ' changes.
            If ((Object.Equals(previousValue, value) = false) _
                        OrElse (Me._Farm.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                ' Clearing the reference before removing from the old farm's Paddocks means a call
                ' back into this setter with Nothing compares equal and does nothing.
                If (Not (previousValue) Is Nothing) Then
                    Me._Farm.Entity = Nothing
                    previousValue.Paddocks.Remove(Me)
                End If
                Me._Farm.Entity = value
                If (Not (value) Is Nothing) Then
                    ' The keys go straight into the fields because their setters would now throw,
                    ' so no FarmID or UserID change event is raised. Example: a farm with FarmID
                    ' 12 and UserID 4 gives this paddock FarmID 12 and UserID 4.
                    value.Paddocks.Add(Me)
                    Me._FarmID = value.FarmID
                    Me._UserID = value.UserID
                Else
                    ' Detaching leaves both keys at 0.
                    Me._FarmID = CType(Nothing,Integer)
                    Me._UserID = CType(Nothing,Integer)
                End If
                Me.SendPropertyChanged("Farm")
            End If
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raised before any field change with the shared empty-name args, and skipped when no handler
    ''' is attached.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Me.PropertyChangingEvent Is Nothing) _
                    = False) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Raised after the change, with the property name in fresh args.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Me.PropertyChangedEvent Is Nothing) _
                    = False) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub

    ''' <summary>
    ''' Runs when a zone is added to ManagementZones. PropertyChanging is raised on the paddock
    ''' first, then the zone is pointed at this paddock so its own Paddock side agrees with the
    ''' collection.
    ''' </summary>
    Private Sub attach_ManagementZones(ByVal entity As ManagementZone)
        Me.SendPropertyChanging
        entity.Paddock = Me
    End Sub

    ''' <summary>
    ''' Runs on removal from ManagementZones, again raising PropertyChanging before it clears the
    ''' zone's Paddock reference.
    ''' </summary>
    Private Sub detach_ManagementZones(ByVal entity As ManagementZone)
        Me.SendPropertyChanging
        entity.Paddock = Nothing
    End Sub

    ''' <summary>
    ''' Same pattern for recommendation rows: raise PropertyChanging, then point the added row at
    ''' this paddock.
    ''' </summary>
    Private Sub attach_RecommendationLanviNoPaddocks(ByVal entity As RecommendationLanviNoPaddock)
        Me.SendPropertyChanging
        entity.Paddock = Me
    End Sub

    ''' <summary>
    ''' Removal counterpart: the row's Paddock reference is cleared after PropertyChanging is
    ''' raised.
    ''' </summary>
    Private Sub detach_RecommendationLanviNoPaddocks(ByVal entity As RecommendationLanviNoPaddock)
        Me.SendPropertyChanging
        entity.Paddock = Nothing
    End Sub
End Class
