Option Strict On
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions



<Table(Name:="dbo.ManagementZone")>  _
Partial Public Class ManagementZone
	Implements INotifyPropertyChanging, INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _CentralManagementZoneID As Integer
	
	Private _UserID As Integer
	
	Private _ManagementZoneID As Integer
	
	Private _PaddockID As Integer
	
	Private _SeasonYearID As Integer
	
	Private _ManagementZoneName As String
	
	Private _GeneralNotes As String
	
	Private _FertilizerNotes As String
	
	Private _Area As System.Nullable(Of Double)
	
	Private _UniqueRefLocal As System.Guid
	
	Private _DateCreated As System.DateTime
	
	Private _DateModified As System.DateTime
	
	Private _UpdateVer As System.Data.Linq.Binary
	
	Private _PaddockSections As EntitySet(Of PaddockSection)
	
	Private _Paddock As EntityRef(Of Paddock)
	
	Private _SeasonYear As EntityRef(Of SeasonYear)
	
	#Region "Extensibility Method Definitions"
	Partial Private Sub OnLoaded()
	End Sub
	Partial Private Sub OnValidate(action As System.Data.Linq.ChangeAction)
	End Sub
	Partial Private Sub OnCreated()
	End Sub
	Partial Private Sub OnCentralManagementZoneIDChanging(value As Integer)
	End Sub
	Partial Private Sub OnCentralManagementZoneIDChanged()
	End Sub
	Partial Private Sub OnUserIDChanging(value As Integer)
	End Sub
	Partial Private Sub OnUserIDChanged()
	End Sub
	Partial Private Sub OnManagementZoneIDChanging(value As Integer)
	End Sub
	Partial Private Sub OnManagementZoneIDChanged()
	End Sub
	Partial Private Sub OnPaddockIDChanging(value As Integer)
	End Sub
	Partial Private Sub OnPaddockIDChanged()
	End Sub
	Partial Private Sub OnSeasonYearIDChanging(value As Integer)
	End Sub
	Partial Private Sub OnSeasonYearIDChanged()
	End Sub
	Partial Private Sub OnManagementZoneNameChanging(value As String)
	End Sub
	Partial Private Sub OnManagementZoneNameChanged()
	End Sub
	Partial Private Sub OnGeneralNotesChanging(value As String)
	End Sub
	Partial Private Sub OnGeneralNotesChanged()
	End Sub
	Partial Private Sub OnFertilizerNotesChanging(value As String)
	End Sub
	Partial Private Sub OnFertilizerNotesChanged()
	End Sub
	Partial Private Sub OnAreaChanging(value As System.Nullable(Of Double))
	End Sub
	Partial Private Sub OnAreaChanged()
	End Sub
	Partial Private Sub OnUniqueRefLocalChanging(value As System.Guid)
	End Sub
	Partial Private Sub OnUniqueRefLocalChanged()
	End Sub
	Partial Private Sub OnDateCreatedChanging(value As System.DateTime)
	End Sub
	Partial Private Sub OnDateCreatedChanged()
	End Sub
	Partial Private Sub OnDateModifiedChanging(value As System.DateTime)
	End Sub
	Partial Private Sub OnDateModifiedChanged()
	End Sub
	Partial Private Sub OnUpdateVerChanging(value As System.Data.Linq.Binary)
	End Sub
	Partial Private Sub OnUpdateVerChanged()
	End Sub
	#End Region
	
	Public Sub New()
		MyBase.New
		Me._PaddockSections = New EntitySet(Of PaddockSection)(AddressOf Me.attach_PaddockSections, AddressOf Me.detach_PaddockSections)
		Me._Paddock = New EntityRef(Of Paddock)
		Me._SeasonYear = New EntityRef(Of SeasonYear)
		OnCreated
	End Sub
	
	<Column(Storage:="_CentralManagementZoneID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property CentralManagementZoneID() As Integer
		Get
			Return Me._CentralManagementZoneID
		End Get
		Set
			If ((Me._CentralManagementZoneID = value)  _
						= false) Then
				Me.OnCentralManagementZoneIDChanging(value)
				Me.SendPropertyChanging
				Me._CentralManagementZoneID = value
				Me.SendPropertyChanged("CentralManagementZoneID")
				Me.OnCentralManagementZoneIDChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_UserID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property UserID() As Integer
		Get
			Return Me._UserID
		End Get
		Set
			If ((Me._UserID = value)  _
						= false) Then
				If ((Me._Paddock.HasLoadedOrAssignedValue  _
							OrElse Me._SeasonYear.HasLoadedOrAssignedValue)  _
							= true) Then
					Throw New ForeignKeyReferenceAlreadyHasValueException()
				End If
				Me.OnUserIDChanging(value)
				Me.SendPropertyChanging
				Me._UserID = value
				Me.SendPropertyChanged("UserID")
				Me.OnUserIDChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_ManagementZoneID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property ManagementZoneID() As Integer
		Get
			Return Me._ManagementZoneID
		End Get
		Set
			If ((Me._ManagementZoneID = value)  _
						= false) Then
				Me.OnManagementZoneIDChanging(value)
				Me.SendPropertyChanging
				Me._ManagementZoneID = value
				Me.SendPropertyChanged("ManagementZoneID")
				Me.OnManagementZoneIDChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_PaddockID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property PaddockID() As Integer
		Get
			Return Me._PaddockID
		End Get
		Set
			If ((Me._PaddockID = value)  _
						= false) Then
				If Me._Paddock.HasLoadedOrAssignedValue Then
					Throw New ForeignKeyReferenceAlreadyHasValueException()
				End If
				Me.OnPaddockIDChanging(value)
				Me.SendPropertyChanging
				Me._PaddockID = value
				Me.SendPropertyChanged("PaddockID")
				Me.OnPaddockIDChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_SeasonYearID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SeasonYearID() As Integer
		Get
			Return Me._SeasonYearID
		End Get
		Set
			If ((Me._SeasonYearID = value)  _
						= false) Then
				If Me._SeasonYear.HasLoadedOrAssignedValue Then
					Throw New ForeignKeyReferenceAlreadyHasValueException()
				End If
				Me.OnSeasonYearIDChanging(value)
				Me.SendPropertyChanging
				Me._SeasonYearID = value
				Me.SendPropertyChanged("SeasonYearID")
				Me.OnSeasonYearIDChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_ManagementZoneName", DbType:="VarChar(100) NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property ManagementZoneName() As String
		Get
			Return Me._ManagementZoneName
		End Get
		Set
			If (String.Equals(Me._ManagementZoneName, value) = false) Then
				Me.OnManagementZoneNameChanging(value)
				Me.SendPropertyChanging
				Me._ManagementZoneName = value
				Me.SendPropertyChanged("ManagementZoneName")
				Me.OnManagementZoneNameChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_GeneralNotes", DbType:="Text", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property GeneralNotes() As String
		Get
			Return Me._GeneralNotes
		End Get
		Set
			If (String.Equals(Me._GeneralNotes, value) = false) Then
				Me.OnGeneralNotesChanging(value)
				Me.SendPropertyChanging
				Me._GeneralNotes = value
				Me.SendPropertyChanged("GeneralNotes")
				Me.OnGeneralNotesChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_FertilizerNotes", DbType:="Text", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property FertilizerNotes() As String
		Get
			Return Me._FertilizerNotes
		End Get
		Set
			If (String.Equals(Me._FertilizerNotes, value) = false) Then
				Me.OnFertilizerNotesChanging(value)
				Me.SendPropertyChanging
				Me._FertilizerNotes = value
				Me.SendPropertyChanged("FertilizerNotes")
				Me.OnFertilizerNotesChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_Area", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Area() As System.Nullable(Of Double)
		Get
			Return Me._Area
		End Get
		Set
			If (Me._Area.Equals(value) = false) Then
				Me.OnAreaChanging(value)
				Me.SendPropertyChanging
				Me._Area = value
				Me.SendPropertyChanged("Area")
				Me.OnAreaChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_UniqueRefLocal", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property UniqueRefLocal() As System.Guid
		Get
			Return Me._UniqueRefLocal
		End Get
		Set
			If ((Me._UniqueRefLocal = value)  _
						= false) Then
				Me.OnUniqueRefLocalChanging(value)
				Me.SendPropertyChanging
				Me._UniqueRefLocal = value
				Me.SendPropertyChanged("UniqueRefLocal")
				Me.OnUniqueRefLocalChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_DateCreated", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property DateCreated() As System.DateTime
		Get
			Return Me._DateCreated
		End Get
		Set
			If ((Me._DateCreated = value)  _
						= false) Then
				Me.OnDateCreatedChanging(value)
				Me.SendPropertyChanging
				Me._DateCreated = value
				Me.SendPropertyChanged("DateCreated")
				Me.OnDateCreatedChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_DateModified", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property DateModified() As System.DateTime
		Get
			Return Me._DateModified
		End Get
		Set
			If ((Me._DateModified = value)  _
						= false) Then
				Me.OnDateModifiedChanging(value)
				Me.SendPropertyChanging
				Me._DateModified = value
				Me.SendPropertyChanged("DateModified")
				Me.OnDateModifiedChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_UpdateVer", AutoSync:=AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=false, IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property UpdateVer() As System.Data.Linq.Binary
		Get
			Return Me._UpdateVer
		End Get
		Set
			If (Object.Equals(Me._UpdateVer, value) = false) Then
				Me.OnUpdateVerChanging(value)
				Me.SendPropertyChanging
				Me._UpdateVer = value
				Me.SendPropertyChanged("UpdateVer")
				Me.OnUpdateVerChanged
			End If
		End Set
	End Property
	
	<Association(Name:="ManagementZone_PaddockSection", Storage:="_PaddockSections", ThisKey:="ManagementZoneID,UserID", OtherKey:="ManagementZoneID,UserID")>  _
	Public Property PaddockSections() As EntitySet(Of PaddockSection)
		Get
			Return Me._PaddockSections
		End Get
		Set
			Me._PaddockSections.Assign(value)
		End Set
	End Property
	
	<Association(Name:="Paddock_ManagementZone", Storage:="_Paddock", ThisKey:="PaddockID,UserID", OtherKey:="PaddockID,UserID", IsForeignKey:=true)>  _
	Public Property Paddock() As Paddock
		Get
			Return Me._Paddock.Entity
		End Get
		Set
			Dim previousValue As Paddock = Me._Paddock.Entity
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._Paddock.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._Paddock.Entity = Nothing
					previousValue.ManagementZones.Remove(Me)
				End If
				Me._Paddock.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.ManagementZones.Add(Me)
					Me._PaddockID = value.PaddockID
					Me._UserID = value.UserID
				Else
					Me._PaddockID = Nothing
					Me._UserID = Nothing
				End If
				Me.SendPropertyChanged("Paddock")
			End If
		End Set
	End Property
	
	<Association(Name:="SeasonYear_ManagementZone", Storage:="_SeasonYear", ThisKey:="SeasonYearID,UserID", OtherKey:="SeasonYearID,UserID", IsForeignKey:=true)>  _
	Public Property SeasonYear() As SeasonYear
		Get
			Return Me._SeasonYear.Entity
		End Get
		Set
			Dim previousValue As SeasonYear = Me._SeasonYear.Entity
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._SeasonYear.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._SeasonYear.Entity = Nothing
					previousValue.ManagementZones.Remove(Me)
				End If
				Me._SeasonYear.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.ManagementZones.Add(Me)
					Me._SeasonYearID = value.SeasonYearID
					Me._UserID = value.UserID
				Else
					Me._SeasonYearID = Nothing
					Me._UserID = Nothing
				End If
				Me.SendPropertyChanged("SeasonYear")
			End If
		End Set
	End Property
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
	
	Protected Overridable Sub SendPropertyChanging()
		If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
					= true) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
					= true) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub
	
	Private Sub attach_PaddockSections(ByVal entity As PaddockSection)
		Me.SendPropertyChanging
		entity.ManagementZone = Me
	End Sub
	
	Private Sub detach_PaddockSections(ByVal entity As PaddockSection)
		Me.SendPropertyChanging
		entity.ManagementZone = Nothing
	End Sub
End Class

<Table(Name:="dbo.Organisation")>  _
Partial Public Class Organisation
	Implements INotifyPropertyChanging, INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _CentralOrganisationID As Integer
	
	Private _OrganisationID As Integer
	
	Private _OrganisationName As String
	
	Private _UserID As Integer
	
	Private _UniqueRefGlobal As System.Nullable(Of System.Guid)
	
	Private _UniqueRefLocal As System.Guid
	
	Private _DateCreated As System.DateTime
	
	Private _DateModified As System.DateTime
	
	Private _UpdateVer As System.Data.Linq.Binary
	
	Private _Farms As EntitySet(Of Farm)
	
	#Region "Extensibility Method Definitions"
	Partial Private Sub OnLoaded()
	End Sub
	Partial Private Sub OnValidate(action As System.Data.Linq.ChangeAction)
	End Sub
	Partial Private Sub OnCreated()
	End Sub
	Partial Private Sub OnCentralOrganisationIDChanging(value As Integer)
	End Sub
	Partial Private Sub OnCentralOrganisationIDChanged()
	End Sub
	Partial Private Sub OnOrganisationIDChanging(value As Integer)
	End Sub
	Partial Private Sub OnOrganisationIDChanged()
	End Sub
	Partial Private Sub OnOrganisationNameChanging(value As String)
	End Sub
	Partial Private Sub OnOrganisationNameChanged()
	End Sub
	Partial Private Sub OnUserIDChanging(value As Integer)
	End Sub
	Partial Private Sub OnUserIDChanged()
	End Sub
	Partial Private Sub OnUniqueRefGlobalChanging(value As System.Nullable(Of System.Guid))
	End Sub
	Partial Private Sub OnUniqueRefGlobalChanged()
	End Sub
	Partial Private Sub OnUniqueRefLocalChanging(value As System.Guid)
	End Sub
	Partial Private Sub OnUniqueRefLocalChanged()
	End Sub
	Partial Private Sub OnDateCreatedChanging(value As System.DateTime)
	End Sub
	Partial Private Sub OnDateCreatedChanged()
	End Sub
	Partial Private Sub OnDateModifiedChanging(value As System.DateTime)
	End Sub
	Partial Private Sub OnDateModifiedChanged()
	End Sub
	Partial Private Sub OnUpdateVerChanging(value As System.Data.Linq.Binary)
	End Sub
	Partial Private Sub OnUpdateVerChanged()
	End Sub
	#End Region
	
	Public Sub New()
		MyBase.New
		Me._Farms = New EntitySet(Of Farm)(AddressOf Me.attach_Farms, AddressOf Me.detach_Farms)
		OnCreated
	End Sub
	
	<Column(Storage:="_CentralOrganisationID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property CentralOrganisationID() As Integer
		Get
			Return Me._CentralOrganisationID
		End Get
		Set
			If ((Me._CentralOrganisationID = value)  _
						= false) Then
				Me.OnCentralOrganisationIDChanging(value)
				Me.SendPropertyChanging
				Me._CentralOrganisationID = value
				Me.SendPropertyChanged("CentralOrganisationID")
				Me.OnCentralOrganisationIDChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_OrganisationID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property OrganisationID() As Integer
		Get
			Return Me._OrganisationID
		End Get
		Set
			If ((Me._OrganisationID = value)  _
						= false) Then
				Me.OnOrganisationIDChanging(value)
				Me.SendPropertyChanging
				Me._OrganisationID = value
				Me.SendPropertyChanged("OrganisationID")
				Me.OnOrganisationIDChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_OrganisationName", DbType:="VarChar(100) NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property OrganisationName() As String
		Get
			Return Me._OrganisationName
		End Get
		Set
			If (String.Equals(Me._OrganisationName, value) = false) Then
				Me.OnOrganisationNameChanging(value)
				Me.SendPropertyChanging
				Me._OrganisationName = value
				Me.SendPropertyChanged("OrganisationName")
				Me.OnOrganisationNameChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_UserID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property UserID() As Integer
		Get
			Return Me._UserID
		End Get
		Set
			If ((Me._UserID = value)  _
						= false) Then
				Me.OnUserIDChanging(value)
				Me.SendPropertyChanging
				Me._UserID = value
				Me.SendPropertyChanged("UserID")
				Me.OnUserIDChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_UniqueRefGlobal", DbType:="UniqueIdentifier", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property UniqueRefGlobal() As System.Nullable(Of System.Guid)
		Get
			Return Me._UniqueRefGlobal
		End Get
		Set
			If (Me._UniqueRefGlobal.Equals(value) = false) Then
				Me.OnUniqueRefGlobalChanging(value)
				Me.SendPropertyChanging
				Me._UniqueRefGlobal = value
				Me.SendPropertyChanged("UniqueRefGlobal")
				Me.OnUniqueRefGlobalChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_UniqueRefLocal", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property UniqueRefLocal() As System.Guid
		Get
			Return Me._UniqueRefLocal
		End Get
		Set
			If ((Me._UniqueRefLocal = value)  _
						= false) Then
				Me.OnUniqueRefLocalChanging(value)
				Me.SendPropertyChanging
				Me._UniqueRefLocal = value
				Me.SendPropertyChanged("UniqueRefLocal")
				Me.OnUniqueRefLocalChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_DateCreated", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property DateCreated() As System.DateTime
		Get
			Return Me._DateCreated
		End Get
		Set
			If ((Me._DateCreated = value)  _
						= false) Then
				Me.OnDateCreatedChanging(value)
				Me.SendPropertyChanging
				Me._DateCreated = value
				Me.SendPropertyChanged("DateCreated")
				Me.OnDateCreatedChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_DateModified", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property DateModified() As System.DateTime
		Get
			Return Me._DateModified
		End Get
		Set
			If ((Me._DateModified = value)  _
						= false) Then
				Me.OnDateModifiedChanging(value)
				Me.SendPropertyChanging
				Me._DateModified = value
				Me.SendPropertyChanged("DateModified")
				Me.OnDateModifiedChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_UpdateVer", AutoSync:=AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=false, IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property UpdateVer() As System.Data.Linq.Binary
		Get
			Return Me._UpdateVer
		End Get
		Set
			If (Object.Equals(Me._UpdateVer, value) = false) Then
				Me.OnUpdateVerChanging(value)
				Me.SendPropertyChanging
				Me._UpdateVer = value
				Me.SendPropertyChanged("UpdateVer")
				Me.OnUpdateVerChanged
			End If
		End Set
	End Property
	
	<Association(Name:="Organisation_Farm", Storage:="_Farms", ThisKey:="OrganisationID,UserID", OtherKey:="OrganisationID,UserID")>  _
	Public Property Farms() As EntitySet(Of Farm)
		Get
			Return Me._Farms
		End Get
		Set
			Me._Farms.Assign(value)
		End Set
	End Property
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
	
	Protected Overridable Sub SendPropertyChanging()
		If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
					= true) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
					= true) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub
	
	Private Sub attach_Farms(ByVal entity As Farm)
		Me.SendPropertyChanging
		entity.Organisation = Me
	End Sub
	
	Private Sub detach_Farms(ByVal entity As Farm)
		Me.SendPropertyChanging
		entity.Organisation = Nothing
	End Sub
End Class
