' Maps rows of dbo.RecommendationLanviNoPaddocks to a LINQ to SQL entity, where each row links a
' RecommendationLanviNo to a Paddock for one user and holds EntityRef references to both. Both
' foreign keys are composite and share UserID: one is (UserID, RecommendationLanviNoID) and the
' other is (UserID, PaddockID). A key property can be set directly only while its matching
' reference has not been loaded or assigned. After that, the reference setters own the keys: they
' copy the key fields from the assigned entity and keep each parent's
' RecommendationLanviNoPaddocks collection in step. No version column is mapped, and the columns
' keep the default update check.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
<Table(Name:="dbo.RecommendationLanviNoPaddocks")> _
Public Class RecommendationLanviNoPaddock
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private _CentralRecommendationLanviNoPaddockID As Integer
	
	Private _UserID As Integer
	
	Private _RecommendationLanviNoPaddockID As Integer
	
	Private _RecommendationLanviNoID As Integer
	
	Private _PaddockID As Integer
	
	Private _Paddock_RecommendationLanviNoID As System.Nullable(Of Integer)
	
	Private _CreatedDate As Date
	
	Private _ModifiedDate As Date
	
	''' <summary>
	''' Both references are created in the constructor, so HasLoadedOrAssignedValue starts false and
	''' the key setters stay usable until a parent is loaded or assigned.
	''' </summary>
	Private _RecommendationLanviNo As EntityRef(Of RecommendationLanviNo)
	
	Private _Paddock As EntityRef(Of Paddock)
	
	Public Sub New()
		MyBase.New
		Me._RecommendationLanviNo = New EntityRef(Of RecommendationLanviNo)
		Me._Paddock = New EntityRef(Of Paddock)
	End Sub
	
	''' <summary>
	''' The identity value is read back after an insert, and the change event uses the property name
	''' "CentralRecommendationLanviNoPaddocksID", not the field name.
	''' </summary>
	<Column(Storage:="_CentralRecommendationLanviNoPaddockID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property CentralRecommendationLanviNoPaddocksID() As Integer
		Get
			Return Me._CentralRecommendationLanviNoPaddockID
		End Get
		Set(ByVal value As Integer)
			If ((Me._CentralRecommendationLanviNoPaddockID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._CentralRecommendationLanviNoPaddockID = value
				Me.SendPropertyChanged("CentralRecommendationLanviNoPaddocksID")
			End If
		End Set
	End Property
	
	''' <summary>
	''' No UpdateCheck is given here or on the other columns, so LINQ to SQL's default check applies
	''' and their original values join the WHERE clause of an update.
	''' </summary>
	<Column(Storage:="_UserID", DbType:="Int NOT NULL")>  _
	Public Property UserID() As Integer
		Get
			Return Me._UserID
		End Get
		Set(ByVal value As Integer)
			If ((Me._UserID = value)  _
						= false) Then
				' UserID belongs to both composite keys, so it locks once either reference holds a
				' value. For example, with only Paddock assigned, changing UserID from 7 to 8
				' still throws.
				If ((Me._RecommendationLanviNo.HasLoadedOrAssignedValue  _
							OrElse Me._Paddock.HasLoadedOrAssignedValue)  _
							<> false) Then
					Throw New ForeignKeyReferenceAlreadyHasValueException
				End If
				Me.SendPropertyChanging
				Me._UserID = value
				Me.SendPropertyChanged("UserID")
			End If
		End Set
	End Property
	
	<Column(Storage:="_RecommendationLanviNoPaddockID", DbType:="Int NOT NULL")>  _
	Public Property RecommendationLanviNoPaddockID() As Integer
		Get
			Return Me._RecommendationLanviNoPaddockID
		End Get
		Set(ByVal value As Integer)
			If ((Me._RecommendationLanviNoPaddockID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._RecommendationLanviNoPaddockID = value
				Me.SendPropertyChanged("RecommendationLanviNoPaddockID")
			End If
		End Set
	End Property
	
	<Column(Storage:="_RecommendationLanviNoID", DbType:="Int NOT NULL")>  _
	Public Property RecommendationLanviNoID() As Integer
		Get
			Return Me._RecommendationLanviNoID
		End Get
		Set(ByVal value As Integer)
			If ((Me._RecommendationLanviNoID = value)  _
						= false) Then
				' Once the object is loaded or assigned, change the link through the
				' RecommendationLanviNo property instead.
				If Me._RecommendationLanviNo.HasLoadedOrAssignedValue Then
					Throw New ForeignKeyReferenceAlreadyHasValueException
				End If
				Me.SendPropertyChanging
				Me._RecommendationLanviNoID = value
				Me.SendPropertyChanged("RecommendationLanviNoID")
			End If
		End Set
	End Property
	
	<Column(Storage:="_PaddockID", DbType:="Int NOT NULL")>  _
	Public Property PaddockID() As Integer
		Get
			Return Me._PaddockID
		End Get
		Set(ByVal value As Integer)
			If ((Me._PaddockID = value)  _
						= false) Then
				' Same guard as RecommendationLanviNoID, but checked against the Paddock reference
				' only.
				If Me._Paddock.HasLoadedOrAssignedValue Then
					Throw New ForeignKeyReferenceAlreadyHasValueException
				End If
				Me.SendPropertyChanging
				Me._PaddockID = value
				Me.SendPropertyChanged("PaddockID")
			End If
		End Set
	End Property
	
	''' <summary>
	''' This nullable column belongs to neither association, so it has no foreign-key guard and can
	''' change at any time.
	''' </summary>
	<Column(Storage:="_Paddock_RecommendationLanviNoID", DbType:="Int")>  _
	Public Property Paddock_RecommendationLanviNoID() As System.Nullable(Of Integer)
		Get
			Return Me._Paddock_RecommendationLanviNoID
		End Get
		Set(ByVal value As System.Nullable(Of Integer))
			If (Me._Paddock_RecommendationLanviNoID.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Paddock_RecommendationLanviNoID = value
				Me.SendPropertyChanged("Paddock_RecommendationLanviNoID")
			End If
		End Set
	End Property
	
	''' <summary>
	''' The shown code never fills CreatedDate or ModifiedDate, so callers must set both before
	''' saving to a NOT NULL column.
	''' </summary>
	<Column(Storage:="_CreatedDate", DbType:="DateTime NOT NULL")>  _
	Public Property CreatedDate() As Date
		Get
			Return Me._CreatedDate
		End Get
		Set(ByVal value As Date)
			If ((Me._CreatedDate = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._CreatedDate = value
				Me.SendPropertyChanged("CreatedDate")
			End If
		End Set
	End Property
	
	<Column(Storage:="_ModifiedDate", DbType:="DateTime NOT NULL")>  _
	Public Property ModifiedDate() As Date
		Get
			Return Me._ModifiedDate
		End Get
		Set(ByVal value As Date)
			If ((Me._ModifiedDate = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._ModifiedDate = value
				Me.SendPropertyChanged("ModifiedDate")
			End If
		End Set
	End Property
	
	''' <summary>
	''' The join uses both UserID and RecommendationLanviNoID, and IsForeignKey marks this side as
	''' the holder of the key.
	''' </summary>
	<Association(Name:="RecommendationLanviNo_RecommendationLanviNoPaddock", Storage:="_RecommendationLanviNo", ThisKey:="UserID,RecommendationLanviNoID", OtherKey:="UserID,RecommendationLanviNoID", IsForeignKey:=true)>  _
	Public Property RecommendationLanviNo() As RecommendationLanviNo
		Get
			Return Me._RecommendationLanviNo.Entity
		End Get
		Set(ByVal value As RecommendationLanviNo)
			Dim previousValue As RecommendationLanviNo = Me._RecommendationLanviNo.Entity
			' The block also runs when the reference has never been loaded or assigned, so even a
			' first assignment equal to the current Entity marks the reference as assigned.
			If ((Object.Equals(previousValue, value)  _
						= false)  _
						OrElse (Me._RecommendationLanviNo.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				' The old parent is detached before it leaves its collection, so if Remove leads
				' back into this setter with Nothing, the setter finds Nothing already stored on
				' an assigned reference and does no more work.
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._RecommendationLanviNo.Entity = Nothing
					previousValue.RecommendationLanviNoPaddocks.Remove(Me)
				End If
				Me._RecommendationLanviNo.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					' The new parent is stored before Add, so a re-entrant set with the same
					' parent finds the values equal and returns.
					value.RecommendationLanviNoPaddocks.Add(Me)
					' Keys are written to the fields rather than the properties, because those
					' setters would now throw. For a soil mate with UserID 7 and
					' RecommendationLanviNoID 12, this row gets 7 and 12.
					Me._UserID = value.UserID
					Me._RecommendationLanviNoID = value.RecommendationLanviNoID
				Else
					' Clearing sets both key fields to 0, and because UserID is shared, the
					' Paddock association's key also gets UserID 0 while that reference may still
					' hold an entity.
					Me._UserID = CType(Nothing,Integer)
					Me._RecommendationLanviNoID = CType(Nothing,Integer)
				End If
				' The key fields were written without their own events, so only
				' "RecommendationLanviNo" is announced.
				Me.SendPropertyChanged("RecommendationLanviNo")
			End If
		End Set
	End Property
	
	''' <summary>
	''' The join uses UserID and PaddockID, and the setter below detaches and attaches in the same
	''' order as the RecommendationLanviNo reference.
	''' </summary>
	<Association(Name:="Paddock_RecommendationLanviNoPaddock", Storage:="_Paddock", ThisKey:="UserID,PaddockID", OtherKey:="UserID,PaddockID", IsForeignKey:=true)>  _
	Public Property Paddock() As Paddock
		Get
			Return Me._Paddock.Entity
		End Get
		Set(ByVal value As Paddock)
			Dim previousValue As Paddock = Me._Paddock.Entity
			If ((Object.Equals(previousValue, value)  _
						= false)  _
						OrElse (Me._Paddock.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._Paddock.Entity = Nothing
					previousValue.RecommendationLanviNoPaddocks.Remove(Me)
				End If
				Me._Paddock.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.RecommendationLanviNoPaddocks.Add(Me)
					' Assigning a Paddock also overwrites the shared UserID: a Paddock with UserID
					' 7 and PaddockID 3 gives this row 7 and 3, replacing any UserID taken from
					' RecommendationLanviNo.
					Me._UserID = value.UserID
					Me._PaddockID = value.PaddockID
				Else
					' Assigning Nothing sets both fields to 0, including the shared UserID.
					Me._UserID = CType(Nothing,Integer)
					Me._PaddockID = CType(Nothing,Integer)
				End If
				Me.SendPropertyChanged("Paddock")
			End If
		End Set
	End Property
	
	Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	''' <summary>
	''' Raised before every field write, including the writes in the reference setters, with the
	''' shared empty-name args.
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
			RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
		End If
	End Sub
	
	''' <summary>
	''' A single empty-name args object is shared by all instances for PropertyChanging.
	''' </summary>
	Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
End Class
