' Maps each dbo.LabTestAnalyte row to an object that LINQ to SQL can track. Each property setter
' compares the new value with the stored one. Only when they differ does it raise
' PropertyChanging, store the value and raise PropertyChanged with the property name. The LabTest
' property keeps three things in step: the parent reference, the parent's LabTestAnalytes
' collection and the UserID/LabTestID pair. Once the parent reference has a value, the two ID
' setters throw, so set the IDs first or move the row by assigning LabTest.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel


   
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.LabTestAnalyte")>  _
Public Class LabTestAnalyte
	Implements INotifyPropertyChanging, INotifyPropertyChanged
	
	''' <summary>
	''' Shared by every instance and setter, so no arguments object is allocated per change; the
	''' empty name tells listeners that something is changing, not which property.
	''' </summary>
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _CentralLabTestAnalyteID As Integer
	
	Private _UserID As Integer
	
	Private _LabTestAnalyteID As Integer
	
	Private _LabTestID As Integer
	
	Private _AnalyteID As Integer
	
	Private _ResultText As String
	
	Private _ResultValue As System.Nullable(Of Double)
	
	Private _DateCreated As Date
	
	Private _DateModified As Date
	
	Private _UpdateVer As System.Data.Linq.Binary
	
	''' <summary>
	''' HasLoadedOrAssignedValue on this holder starts False and turns True after a load or any
	''' assignment, even of Nothing; from then on the UserID and LabTestID setters refuse changes.
	''' </summary>
	Private _LabTest As EntityRef(Of LabTest)
	
	Public Sub New()
		MyBase.New
		Me._LabTest = New EntityRef(Of LabTest)()
	End Sub
	
	''' <summary>
	''' The database fills in this identity key, and AutoSync.OnInsert copies it back after the
	''' insert, so a new object reads 0 until saved. UpdateCheck.Never on every column leaves
	''' conflict detection to UpdateVer.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralLabTestAnalyteID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property CentralLabTestAnalyteID() As Integer
		Get
			Return Me._CentralLabTestAnalyteID
		End Get
		Set
			If ((Me._CentralLabTestAnalyteID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._CentralLabTestAnalyteID = value
				Me.SendPropertyChanged("CentralLabTestAnalyteID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property UserID() As Integer
		Get
			Return Me._UserID
		End Get
		Set
			If ((Me._UserID = value)  _
						= false) Then
				' Changing one half of the composite key while a parent is attached would leave
				' the key disagreeing with that parent, so the value is refused before any event
				' fires.
				If Me._LabTest.HasLoadedOrAssignedValue Then
					Throw New ForeignKeyReferenceAlreadyHasValueException()
				End If
				Me.SendPropertyChanging
				Me._UserID = value
				Me.SendPropertyChanged("UserID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LabTestAnalyteID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property LabTestAnalyteID() As Integer
		Get
			Return Me._LabTestAnalyteID
		End Get
		Set
			If ((Me._LabTestAnalyteID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._LabTestAnalyteID = value
				Me.SendPropertyChanged("LabTestAnalyteID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LabTestID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property LabTestID() As Integer
		Get
			Return Me._LabTestID
		End Get
		Set
			If ((Me._LabTestID = value)  _
						= false) Then
				If Me._LabTest.HasLoadedOrAssignedValue Then
					Throw New ForeignKeyReferenceAlreadyHasValueException()
				End If
				Me.SendPropertyChanging
				Me._LabTestID = value
				Me.SendPropertyChanged("LabTestID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AnalyteID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property AnalyteID() As Integer
		Get
			Return Me._AnalyteID
		End Get
		Set
			If ((Me._AnalyteID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._AnalyteID = value
				Me.SendPropertyChanged("AnalyteID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ResultText", DbType:="VarChar(100)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property ResultText() As String
		Get
			Return Me._ResultText
		End Get
		Set
			If (String.Equals(Me._ResultText, value) = false) Then
				Me.SendPropertyChanging
				Me._ResultText = value
				Me.SendPropertyChanged("ResultText")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ResultValue", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property ResultValue() As System.Nullable(Of Double)
		Get
			Return Me._ResultValue
		End Get
		Set
			' Nullable Equals treats two Nothing values as equal, so assigning Nothing over
			' Nothing raises no events.
			If (Me._ResultValue.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._ResultValue = value
				Me.SendPropertyChanged("ResultValue")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateCreated", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property DateCreated() As Date
		Get
			Return Me._DateCreated
		End Get
		Set
			If ((Me._DateCreated = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._DateCreated = value
				Me.SendPropertyChanged("DateCreated")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateModified", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property DateModified() As Date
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
	''' AutoSync.Always reloads this server-set rowversion after each insert and update; IsVersion
	''' makes it the value compared to detect another writer's change.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UpdateVer", AutoSync:=AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=false, IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property UpdateVer() As System.Data.Linq.Binary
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
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="LabTest_LabTestAnalyte", Storage:="_LabTest", ThisKey:="UserID,LabTestID", OtherKey:="UserID,LabTestID", IsForeignKey:=true)>  _
	Public Property LabTest() As LabTest
		Get
			Return Me._LabTest.Entity
		End Get
		Set
			Dim previousValue As LabTest = Me._LabTest.Entity
			' The setter also runs when the reference was never loaded or assigned, so assigning
			' Nothing to a fresh object still marks it assigned.
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._LabTest.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					' The reference is cleared before removal from the old parent's collection. If
					' that removal calls back here with Nothing, the values already match and the
					' reference counts as assigned, so the call does nothing.
					Me._LabTest.Entity = Nothing
					previousValue.LabTestAnalytes.Remove(Me)
				End If
				Me._LabTest.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.LabTestAnalytes.Add(Me)
					' The key goes into the backing fields because the ID setters would throw now
					' that the reference is set; a parent with UserID 5 and LabTestID 12 gives
					' this row 5 and 12.
					Me._UserID = value.UserID
					Me._LabTestID = value.LabTestID
				Else
					' CType(Nothing, Integer) is 0, so detaching resets both key parts to 0.
					Me._UserID = CType(Nothing,Integer)
					Me._LabTestID = CType(Nothing,Integer)
				End If
				Me.SendPropertyChanged("LabTest")
			End If
		End Set
	End Property
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
	
	Protected Overridable Sub SendPropertyChanging() 
		' PropertyChangingEvent is the delegate field VB generates for the event; it stays Nothing
		' until a handler subscribes, and until then no event is raised.
		If (Not (Me.PropertyChangingEvent) Is Nothing) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String]) 
		If (Not (Me.PropertyChangedEvent) Is Nothing) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub
	
End Class
