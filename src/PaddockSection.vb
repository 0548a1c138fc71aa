' Maps a row of dbo.PaddockSection to a LINQ to SQL entity that hangs under one ManagementZone
' through a foreign key and owns three child collections: lab tests, prelogged lab tests and
' recommendation evaluations. Plain column setters compare first and notify only on a real change.
' UserID and ManagementZoneID double as the foreign key and refuse direct changes once the parent
' reference is set. The ManagementZone setter keeps both ends of the link consistent by moving
' this section between zones' PaddockSections collections and copying the zone's keys into those
' fields. The child collections call back into attach and detach methods, so adding or removing an
' item also updates that item's PaddockSection reference.
Option Strict On
Option Explicit On

Imports System.Collections.Generic
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel

<Table(Name:="dbo.PaddockSection")> _
Public Class PaddockSection
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    ''' <summary>
    ''' Shared by all instances; every PropertyChanging raised here carries this empty name,
    ''' including those raised from the collection callbacks.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _CentralPaddockSectionID As Integer

    Private _UserID As Integer

    Private _PaddockSectionID As Integer

    Private _ManagementZoneID As Integer

    Private _PaddockSectionName As String

    Private _CropID As Integer

    Private _CropOther As String

    Private _CropVariety As String

    Private _LatitudeGPS As String

    Private _LongitudeGPS As String

    Private _Altitude As String

    Private _GridReference As String

    Private _Area As System.Nullable(Of Double)

    Private _AreaPercent As System.Nullable(Of Double)

    Private _UniqueRefLocal As System.Guid

    Private _DateCreated As Date

    Private _DateModified As Date

    Private _UpdateVer As System.Data.Linq.Binary

    Private _SoilTextureID As System.Nullable(Of Integer)

    ''' <summary>
    ''' Child rows are matched on the UserID and PaddockSectionID pair, not on
    ''' CentralPaddockSectionID.
    ''' </summary>
    Private _LabTests As EntitySet(Of LabTest)

    Private _RecommendationEvaluations As EntitySet(Of RecommendationEvaluation)

    Private _LabTestPreloggeds As EntitySet(Of LabTestPrelogged)

    ''' <summary>
    ''' Until this is loaded or assigned, HasLoadedOrAssignedValue is False and the UserID and
    ''' ManagementZoneID setters stay writable.
    ''' </summary>
    Private _ManagementZone As EntityRef(Of ManagementZone)

    Public Sub New()
        MyBase.New()
        ' The set calls the attach callback as each item is added and the detach callback as each
        ' is removed, which keeps each child's PaddockSection pointing back here.
        Me._LabTests = New EntitySet(Of LabTest)(AddressOf Me.attach_LabTests, AddressOf Me.detach_LabTests)
        Me._RecommendationEvaluations = New EntitySet(Of RecommendationEvaluation)(AddressOf Me.attach_RecommendationEvaluations, AddressOf Me.detach_RecommendationEvaluations)
        Me._LabTestPreloggeds = New EntitySet(Of LabTestPrelogged)(AddressOf Me.attach_LabTestPreloggeds, AddressOf Me.detach_LabTestPreloggeds)
        ' A new EntityRef starts with no value, so a freshly constructed section can have its key
        ' fields set directly.
        Me._ManagementZone = New EntityRef(Of ManagementZone)
    End Sub

    <Column(Storage:="_CentralPaddockSectionID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True, UpdateCheck:=UpdateCheck.Never)> _
    Public Property CentralPaddockSectionID() As Integer
        Get
            Return Me._CentralPaddockSectionID
        End Get
        Set(ByVal value As Integer)
            If ((Me._CentralPaddockSectionID = value) = False) Then
                Me.SendPropertyChanging()
                Me._CentralPaddockSectionID = value
                Me.SendPropertyChanged("CentralPaddockSectionID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' UserID belongs both to the foreign key to ManagementZone and to the key pairs joining all
    ''' three child collections.
    ''' </summary>
    <Column(Storage:="_UserID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property UserID() As Integer
        Get
            Return Me._UserID
        End Get
        Set(ByVal value As Integer)
            If ((Me._UserID = value) = False) Then
                ' Once the zone reference is loaded or assigned, writing the key directly would
                ' leave it disagreeing with the referenced zone, so the setter throws; change the
                ' ManagementZone property instead, which writes this field itself. Because the
                ' check sits inside the inequality test, re-assigning the current value never
                ' throws.
                If Me._ManagementZone.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging()
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property

    <Column(Storage:="_PaddockSectionID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property PaddockSectionID() As Integer
        Get
            Return Me._PaddockSectionID
        End Get
        Set(ByVal value As Integer)
            If ((Me._PaddockSectionID = value) = False) Then
                Me.SendPropertyChanging()
                Me._PaddockSectionID = value
                Me.SendPropertyChanged("PaddockSectionID")
            End If
        End Set
    End Property

    <Column(Storage:="_ManagementZoneID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property ManagementZoneID() As Integer
        Get
            Return Me._ManagementZoneID
        End Get
        Set(ByVal value As Integer)
            If ((Me._ManagementZoneID = value) = False) Then
                ' Same guard as UserID: with zone 7 assigned, setting ManagementZoneID to 8
                ' throws, while setting it to 7 does nothing.
                If Me._ManagementZone.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging()
                Me._ManagementZoneID = value
                Me.SendPropertyChanged("ManagementZoneID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' VarChar(100) NOT NULL: the setter enforces neither the length limit nor the non-null rule.
    ''' </summary>
    <Column(Storage:="_PaddockSectionName", DbType:="VarChar(100) NOT NULL", CanBeNull:=False, UpdateCheck:=UpdateCheck.Never)> _
    Public Property PaddockSectionName() As String
        Get
            Return Me._PaddockSectionName
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._PaddockSectionName, value) = False) Then
                Me.SendPropertyChanging()
                Me._PaddockSectionName = value
                Me.SendPropertyChanged("PaddockSectionName")
            End If
        End Set
    End Property

    <Column(Storage:="_CropID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property CropID() As Integer
        Get
            Return Me._CropID
        End Get
        Set(ByVal value As Integer)
            If ((Me._CropID = value) = False) Then
                Me.SendPropertyChanging()
                Me._CropID = value
                Me.SendPropertyChanged("CropID")
            End If
        End Set
    End Property

    <Column(Storage:="_CropOther", DbType:="VarChar(50)", UpdateCheck:=UpdateCheck.Never)> _
    Public Property CropOther() As String
        Get
            Return Me._CropOther
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._CropOther, value) = False) Then
                Me.SendPropertyChanging()
                Me._CropOther = value
                Me.SendPropertyChanged("CropOther")
            End If
        End Set
    End Property

    <Column(Storage:="_CropVariety", DbType:="VarChar(50)", UpdateCheck:=UpdateCheck.Never)> _
    Public Property CropVariety() As String
        Get
            Return Me._CropVariety
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._CropVariety, value) = False) Then
                Me.SendPropertyChanging()
                Me._CropVariety = value
                Me.SendPropertyChanged("CropVariety")
            End If
        End Set
    End Property

    <Column(Storage:="_LatitudeGPS", DbType:="VarChar(20)", UpdateCheck:=UpdateCheck.Never)> _
    Public Property LatitudeGPS() As String
        Get
            Return Me._LatitudeGPS
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._LatitudeGPS, value) = False) Then
                Me.SendPropertyChanging()
                Me._LatitudeGPS = value
                Me.SendPropertyChanged("LatitudeGPS")
            End If
        End Set
    End Property

    <Column(Storage:="_LongitudeGPS", DbType:="VarChar(20)", UpdateCheck:=UpdateCheck.Never)> _
    Public Property LongitudeGPS() As String
        Get
            Return Me._LongitudeGPS
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._LongitudeGPS, value) = False) Then
                Me.SendPropertyChanging()
                Me._LongitudeGPS = value
                Me.SendPropertyChanged("LongitudeGPS")
            End If
        End Set
    End Property

    <Column(Storage:="_Altitude", DbType:="VarChar(20)", UpdateCheck:=UpdateCheck.Never)> _
    Public Property Altitude() As String
        Get
            Return Me._Altitude
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Altitude, value) = False) Then
                Me.SendPropertyChanging()
                Me._Altitude = value
                Me.SendPropertyChanged("Altitude")
            End If
        End Set
    End Property

    <Column(Storage:="_GridReference", DbType:="VarChar(20)", UpdateCheck:=UpdateCheck.Never)> _
    Public Property GridReference() As String
        Get
            Return Me._GridReference
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._GridReference, value) = False) Then
                Me.SendPropertyChanging()
                Me._GridReference = value
                Me.SendPropertyChanged("GridReference")
            End If
        End Set
    End Property

    <Column(Storage:="_Area", DbType:="Float", UpdateCheck:=UpdateCheck.Never)> _
    Public Property Area() As System.Nullable(Of Double)
        Get
            Return Me._Area
        End Get
        Set(ByVal value As System.Nullable(Of Double))
            ' Nullable(Of Double).Equals treats two Nothing values as equal and Nothing versus 0.0
            ' as different, so clearing 0.0 to Nothing raises both events; NaN also equals NaN
            ' here, so NaN over NaN does nothing.
            If (Me._Area.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._Area = value
                Me.SendPropertyChanged("Area")
            End If
        End Set
    End Property

    <Column(Storage:="_AreaPercent", DbType:="Float", UpdateCheck:=UpdateCheck.Never)> _
    Public Property AreaPercent() As System.Nullable(Of Double)
        Get
            Return Me._AreaPercent
        End Get
        Set(ByVal value As System.Nullable(Of Double))
            If (Me._AreaPercent.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._AreaPercent = value
                Me.SendPropertyChanged("AreaPercent")
            End If
        End Set
    End Property

    <Column(Storage:="_UniqueRefLocal", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property UniqueRefLocal() As System.Guid
        Get
            Return Me._UniqueRefLocal
        End Get
        Set(ByVal value As System.Guid)
            If ((Me._UniqueRefLocal = value) = False) Then
                Me.SendPropertyChanging()
                Me._UniqueRefLocal = value
                Me.SendPropertyChanged("UniqueRefLocal")
            End If
        End Set
    End Property

    <Column(Storage:="_DateCreated", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property DateCreated() As Date
        Get
            Return Me._DateCreated
        End Get
        Set(ByVal value As Date)
            If (Date.Compare(Me._DateCreated, value) <> 0) Then
                Me.SendPropertyChanging()
                Me._DateCreated = value
                Me.SendPropertyChanged("DateCreated")
            End If
        End Set
    End Property

    <Column(Storage:="_DateModified", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property DateModified() As Date
        Get
            Return Me._DateModified
        End Get
        Set(ByVal value As Date)
            If (Date.Compare(Me._DateModified, value) <> 0) Then
                Me.SendPropertyChanging()
                Me._DateModified = value
                Me.SendPropertyChanged("DateModified")
            End If
        End Set
    End Property

    <Column(Storage:="_UpdateVer", AutoSync:=AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=False, IsDbGenerated:=True, IsVersion:=True, UpdateCheck:=UpdateCheck.Never)> _
    Public Property UpdateVer() As System.Data.Linq.Binary
        Get
            Return Me._UpdateVer
        End Get
        Set(ByVal value As System.Data.Linq.Binary)
            If (Object.Equals(Me._UpdateVer, value) = False) Then
                Me.SendPropertyChanging()
                Me._UpdateVer = value
                Me.SendPropertyChanged("UpdateVer")
            End If
        End Set
    End Property

    <Column(Storage:="_SoilTextureID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)> _
    Public Property SoilTextureID() As System.Nullable(Of Integer)
        Get
            Return Me._SoilTextureID
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            ' Nothing and 0 compare as different values, so replacing either with the other raises
            ' both events.
            If (Me._SoilTextureID.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._SoilTextureID = value
                Me.SendPropertyChanged("SoilTextureID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' ThisKey and OtherKey pair by position, UserID with UserID and PaddockSectionID with
    ''' PaddockSectionID, so both lists must keep the same order.
    ''' </summary>
    <Association(Name:="PaddockSection_LabTest", Storage:="_LabTests", ThisKey:="UserID,PaddockSectionID", OtherKey:="UserID,PaddockSectionID")> _
    Public Property LabTests() As EntitySet(Of LabTest)
        Get
            Return Me._LabTests
        End Get
        Set(ByVal value As EntitySet(Of LabTest))
            ' Assign keeps this set instance, and with it the attach and detach callbacks, and
            ' replaces its contents with the given items rather than adopting the passed object.
            Me._LabTests.Assign(value)
        End Set
    End Property

    <Association(Name:="PaddockSection_RecommendationEvaluation", Storage:="_RecommendationEvaluations", ThisKey:="UserID,PaddockSectionID", OtherKey:="UserID,PaddockSectionID")> _
    Public Property RecommendationEvaluations() As EntitySet(Of RecommendationEvaluation)
        Get
            Return Me._RecommendationEvaluations
        End Get
        Set(ByVal value As EntitySet(Of RecommendationEvaluation))
            Me._RecommendationEvaluations.Assign(value)
        End Set
    End Property

    ''' <summary>
    ''' The key order is reversed compared with the two associations above, but it still pairs
    ''' correctly because ThisKey and OtherKey list their keys in the same order.
    ''' </summary>
    <Association(Name:="PaddockSection_LabTestPrelogged", Storage:="_LabTestPreloggeds", ThisKey:="PaddockSectionID,UserID", OtherKey:="PaddockSectionID,UserID")> _
    Public Property LabTestPreloggeds() As EntitySet(Of LabTestPrelogged)
        Get
            Return Me._LabTestPreloggeds
        End Get
        Set(ByVal value As EntitySet(Of LabTestPrelogged))
            Me._LabTestPreloggeds.Assign(value)
        End Set
    End Property

    ''' <summary>
    ''' IsForeignKey marks this side as holding the keys: this row's ManagementZoneID and UserID
    ''' refer to the same pair on ManagementZone.
    ''' </summary>
    <Association(Name:="ManagementZone_PaddockSection", Storage:="_ManagementZone", ThisKey:="ManagementZoneID,UserID", OtherKey:="ManagementZoneID,UserID", IsForeignKey:=True)> _
    Public Property ManagementZone() As ManagementZone
        Get
            Return Me._ManagementZone.Entity
        End Get
        Set(ByVal value As ManagementZone)
            Dim previousValue As ManagementZone = Me._ManagementZone.Entity
            ' The second condition lets the first assignment through even when it equals the
            ' current entity, so assigning Nothing to a never-loaded reference still marks it as
            ' assigned and zeroes both key fields.
            If ((Object.Equals(previousValue, value) = False) _
                        OrElse (Me._ManagementZone.HasLoadedOrAssignedValue = False)) Then
                Me.SendPropertyChanging()
                If (Not (previousValue) Is Nothing) Then
                    ' The reference is cleared before this section is removed from the old zone's
                    ' collection, so if that removal re-enters this setter with Nothing, it finds
                    ' nothing to change and returns instead of recursing.
                    Me._ManagementZone.Entity = Nothing
                    previousValue.PaddockSections.Remove(Me)
                End If
                ' The new reference is stored before this section is added to the new zone's
                ' collection, so a re-entrant call with the same zone sees equal values and
                ' returns.
                Me._ManagementZone.Entity = value
                If (Not (value) Is Nothing) Then
                    value.PaddockSections.Add(Me)
                    ' Keys go straight into the backing fields, bypassing setters that would now
                    ' throw; no event names UserID or ManagementZoneID. Assigning a zone with
                    ' ManagementZoneID 7 and UserID 3 leaves this section with 7 and 3.
                    Me._ManagementZoneID = value.ManagementZoneID
                    Me._UserID = value.UserID
                Else
                    ' Detaching from every zone resets both key fields to 0, UserID included, even
                    ' though UserID also keys the child associations.
                    Me._ManagementZoneID = CType(0, Integer)
                    Me._UserID = CType(0, Integer)
                End If
                Me.SendPropertyChanged("ManagementZone")
            End If
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Also raised by every attach and detach callback, so adding or removing a child reports this
    ''' section as changing although none of its columns change.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub

    ''' <summary>
    ''' Called by the LabTests set as an item is added; notifying first, then pointing the item's
    ''' PaddockSection at Me links it back here.
    ''' </summary>
    Private Sub attach_LabTests(ByVal entity As LabTest)
        Me.SendPropertyChanging()
        entity.PaddockSection = Me
    End Sub

    ''' <summary>
    ''' Called as an item leaves the LabTests set; setting its PaddockSection to Nothing unlinks it
    ''' from this section.
    ''' </summary>
    Private Sub detach_LabTests(ByVal entity As LabTest)
        Me.SendPropertyChanging()
        entity.PaddockSection = Nothing
    End Sub

    ''' <summary>
    ''' Same pattern for the RecommendationEvaluations set: notify first, then point the item at
    ''' this section.
    ''' </summary>
    Private Sub attach_RecommendationEvaluations(ByVal entity As RecommendationEvaluation)
        Me.SendPropertyChanging()
        entity.PaddockSection = Me
    End Sub

    ''' <summary>
    ''' Mirror of attach_RecommendationEvaluations, clearing the item's back-reference.
    ''' </summary>
    Private Sub detach_RecommendationEvaluations(ByVal entity As RecommendationEvaluation)
        Me.SendPropertyChanging()
        entity.PaddockSection = Nothing
    End Sub

    ''' <summary>
    ''' Same pattern for the LabTestPreloggeds set.
    ''' </summary>
    Private Sub attach_LabTestPreloggeds(ByVal entity As LabTestPrelogged)
        Me.SendPropertyChanging()
        entity.PaddockSection = Me
    End Sub

    ''' <summary>
    ''' Mirror of attach_LabTestPreloggeds, clearing the item's back-reference.
    ''' </summary>
    Private Sub detach_LabTestPreloggeds(ByVal entity As LabTestPrelogged)
        Me.SendPropertyChanging()
        entity.PaddockSection = Nothing
    End Sub

End Class
