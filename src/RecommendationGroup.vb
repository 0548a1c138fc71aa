' Maps one row of dbo.RecommendationGroup to a LINQ to SQL entity: a database-assigned key, user
' and group numbers, a name, a GUID, created and modified timestamps and a rowversion. Each setter
' skips equal values. Otherwise it raises PropertyChanging, stores the field and raises
' PropertyChanged with the property name, which is how a tracking DataContext or a binding learns
' of edits. The shown code fills none of the caller-owned columns itself.
Imports System.Data.Linq.Mapping
<Table(Name:="dbo.RecommendationGroup")> _
Public Class RecommendationGroup
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private _CentralRecommendationGroupID As Integer
	
	Private _UserID As Integer
	
	Private _RecommendationGroupID As Integer
	
	Private _RecommendationGroupName As String
	
	Private _UniqueRefLocal As System.Guid
	
	Private _DateCreated As System.DateTime
	
	Private _DateModified As System.DateTime
	
	Private _UpdateVer As System.Data.Linq.Binary
	
	<Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1903:UseOnlyApiFromTargetedFramework", MessageId:="System.Data.Linq.Binary.ToArray")>  _
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' The database assigns this identity, and AutoSync.OnInsert writes it back after an insert, so
	''' it reads 0 until then.
	''' </summary>
	<Column(Storage:="_CentralRecommendationGroupID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property CentralRecommendationGroupID() As Integer
		Get
			Return Me._CentralRecommendationGroupID
		End Get
		Set
			If ((Me._CentralRecommendationGroupID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._CentralRecommendationGroupID = value
				Me.SendPropertyChanged("CentralRecommendationGroupID")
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
				Me.SendPropertyChanging
				Me._UserID = value
				Me.SendPropertyChanged("UserID")
			End If
		End Set
	End Property
	
	<Column(Storage:="_RecommendationGroupID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property RecommendationGroupID() As Integer
		Get
			Return Me._RecommendationGroupID
		End Get
		Set
			If ((Me._RecommendationGroupID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._RecommendationGroupID = value
				Me.SendPropertyChanged("RecommendationGroupID")
			End If
		End Set
	End Property
	
	''' <summary>
	''' The setter checks neither length nor Nothing, even though the column is VarChar(50) NOT
	''' NULL.
	''' </summary>
	<Column(Storage:="_RecommendationGroupName", DbType:="VarChar(50) NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property RecommendationGroupName() As String
		Get
			Return Me._RecommendationGroupName
		End Get
		Set
			' Shared String.Equals compares ordinally and tolerates Nothing, so a change of case
			' alone, such as "North" to "north", counts as a change.
			If (String.Equals(Me._RecommendationGroupName, value) = false) Then
				Me.SendPropertyChanging
				Me._RecommendationGroupName = value
				Me.SendPropertyChanged("RecommendationGroupName")
			End If
		End Set
	End Property
	
	''' <summary>
	''' The setter generates nothing, so the value always comes from the caller.
	''' </summary>
	<Column(Storage:="_UniqueRefLocal", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property UniqueRefLocal() As System.Guid
		Get
			Return Me._UniqueRefLocal
		End Get
		Set
			If ((Me._UniqueRefLocal = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._UniqueRefLocal = value
				Me.SendPropertyChanged("UniqueRefLocal")
			End If
		End Set
	End Property
	
	''' <summary>
	''' The column is DateTime NOT NULL, but an unassigned field holds DateTime.MinValue, which is
	''' earlier than the SQL DateTime type can store, so set this and DateModified before saving.
	''' </summary>
	<Column(Storage:="_DateCreated", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property DateCreated() As System.DateTime
		Get
			Return Me._DateCreated
		End Get
		Set
			' DateTime equality compares ticks only, so two values that differ only in Kind count
			' as equal and raise no events.
			If ((Me._DateCreated = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._DateCreated = value
				Me.SendPropertyChanged("DateCreated")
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
				Me.SendPropertyChanging
				Me._DateModified = value
				Me.SendPropertyChanged("DateModified")
			End If
		End Set
	End Property
	
	''' <summary>
	''' The database generates this rowversion, AutoSync.Always refreshes it after every insert and
	''' update, and it is the only column used to detect update conflicts because every other column
	''' has UpdateCheck.Never.
	''' </summary>
	<Column(Storage:="_UpdateVer", AutoSync:=AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=false, IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property UpdateVer() As System.Data.Linq.Binary
		Get
			Return Me._UpdateVer
		End Get
		Set
			If (System.Object.Equals(Me._UpdateVer, value) = false) Then
				Me.SendPropertyChanging
				Me._UpdateVer = value
				Me.SendPropertyChanged("UpdateVer")
			End If
		End Set
	End Property
	
	Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	''' <summary>
	''' Raised before each field write, with the shared empty-name args.
	''' </summary>
	Protected Overridable Sub SendPropertyChanging()
		If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
					= true) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
					= true) Then
			' A new args object is created for each call so that it can carry the changed
			' property's name.
			RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
		End If
	End Sub
	
	''' <summary>
	''' Built once for the type and reused, so its empty property name tells listeners only that
	''' some property is about to change.
	''' </summary>
	Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
End Class
