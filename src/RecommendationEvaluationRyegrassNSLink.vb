' Maps one row of the dbo.RecommendationEvaluationRyegrassNSLink table to a LINQ to SQL entity,
' with one property per column. Each setter compares the new value with the stored field and stops
' there when they are equal. On a real difference it raises PropertyChanging, writes the field,
' then raises PropertyChanged with the property's name, so a tracking DataContext or a bound view
' sees every change. The database supplies the key and the row version, and the other columns hold
' keys, a month and three optional integer figures.
Imports System.Data.Linq.Mapping
<Table(Name:="dbo.RecommendationEvaluationRyegrassNSLink")> _
Public Class RecommendationEvaluationRyegrassNSLink
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private _CentralRecommendationEvaluationRyegrassNSLinkID As Integer
	
	Private _UserID As Integer
	
	Private _RecommendationEvaluationRyegrassNSLinkID As Integer
	
	Private _RecommendationEvaluationID As Integer
	
	Private _Month As Integer
	
	Private _PastureUtilisaton As System.Nullable(Of Integer)
	
	Private _RequiredBiomass As System.Nullable(Of Integer)
	
	Private _GreenFeed As System.Nullable(Of Integer)
	
	Private _UpdateVer As System.Data.Linq.Binary
	
	<Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1903:UseOnlyApiFromTargetedFramework", MessageId:="System.Data.Linq.Binary.ToArray")>  _
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' AutoSync.OnInsert copies the generated identity value back into this field after an insert,
	''' so an object that has not been inserted yet reads 0.
	''' </summary>
	<Column(Storage:="_CentralRecommendationEvaluationRyegrassNSLinkID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property CentralRecommendationEvaluationRyegrassNSLinkID() As Integer
		Get
			Return Me._CentralRecommendationEvaluationRyegrassNSLinkID
		End Get
		Set
			' Assigning the stored value returns early and fires no events, so the tracker records
			' nothing to save. Setting 5 over 5 is silent, while setting 5 over 6 raises both
			' events.
			If ((Me._CentralRecommendationEvaluationRyegrassNSLinkID = value)  _
						= false) Then
				' Raised before the write, while the field still holds the old value.
				Me.SendPropertyChanging
				Me._CentralRecommendationEvaluationRyegrassNSLinkID = value
				Me.SendPropertyChanged("CentralRecommendationEvaluationRyegrassNSLinkID")
			End If
		End Set
	End Property
	
	''' <summary>
	''' UpdateCheck.Never keeps this column and the other ordinary columns out of an update's WHERE
	''' clause, so conflicts are detected through UpdateVer alone.
	''' </summary>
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
	
	<Column(Storage:="_RecommendationEvaluationRyegrassNSLinkID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property RecommendationEvaluationRyegrassNSLinkID() As Integer
		Get
			Return Me._RecommendationEvaluationRyegrassNSLinkID
		End Get
		Set
			If ((Me._RecommendationEvaluationRyegrassNSLinkID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._RecommendationEvaluationRyegrassNSLinkID = value
				Me.SendPropertyChanged("RecommendationEvaluationRyegrassNSLinkID")
			End If
		End Set
	End Property
	
	<Column(Storage:="_RecommendationEvaluationID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property RecommendationEvaluationID() As Integer
		Get
			Return Me._RecommendationEvaluationID
		End Get
		Set
			If ((Me._RecommendationEvaluationID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._RecommendationEvaluationID = value
				Me.SendPropertyChanged("RecommendationEvaluationID")
			End If
		End Set
	End Property
	
	''' <summary>
	''' The setter applies no range check, so a value such as 0 or 13 is stored like any other
	''' Integer.
	''' </summary>
	<Column(Storage:="_Month", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Month() As Integer
		Get
			Return Me._Month
		End Get
		Set
			If ((Me._Month = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._Month = value
				Me.SendPropertyChanged("Month")
			End If
		End Set
	End Property
	
	''' <summary>
	''' DbType Int without NOT NULL makes the column nullable, and Nothing maps to SQL NULL.
	''' </summary>
	<Column(Storage:="_PastureUtilisaton", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property PastureUtilisaton() As System.Nullable(Of Integer)
		Get
			Return Me._PastureUtilisaton
		End Get
		Set
			' Nullable.Equals treats two Nothing values as equal and Nothing as different from 0,
			' so changing 0 to Nothing does raise the events.
			If (Me._PastureUtilisaton.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._PastureUtilisaton = value
				Me.SendPropertyChanged("PastureUtilisaton")
			End If
		End Set
	End Property
	
	<Column(Storage:="_RequiredBiomass", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property RequiredBiomass() As System.Nullable(Of Integer)
		Get
			Return Me._RequiredBiomass
		End Get
		Set
			If (Me._RequiredBiomass.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._RequiredBiomass = value
				Me.SendPropertyChanged("RequiredBiomass")
			End If
		End Set
	End Property
	
	<Column(Storage:="_GreenFeed", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property GreenFeed() As System.Nullable(Of Integer)
		Get
			Return Me._GreenFeed
		End Get
		Set
			If (Me._GreenFeed.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._GreenFeed = value
				Me.SendPropertyChanged("GreenFeed")
			End If
		End Set
	End Property
	
	''' <summary>
	''' IsDbGenerated keeps this value out of inserts and updates, and AutoSync.Always reloads it
	''' after each one, so it changes on every saved write and acts as the concurrency token.
	''' </summary>
	<Column(Storage:="_UpdateVer", AutoSync:=AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=false, IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property UpdateVer() As System.Data.Linq.Binary
		Get
			Return Me._UpdateVer
		End Get
		Set
			' Shared Object.Equals accepts Nothing on either side, which matters while the field
			' is still unset.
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
	''' Handlers run synchronously, before the calling setter assigns its field.
	''' </summary>
	Protected Overridable Sub SendPropertyChanging()
		If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
					= true) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	''' <summary>
	''' Each call builds a fresh args object that carries the property name, unlike the shared args
	''' used for PropertyChanging.
	''' </summary>
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
					= true) Then
			RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
		End If
	End Sub
	
	''' <summary>
	''' A single shared instance with an empty property name serves every PropertyChanging event of
	''' every object, so listeners learn that something is about to change but not which property.
	''' </summary>
	Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
End Class
