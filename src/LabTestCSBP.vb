' Maps each dbo.LabTestCSBP row to an object that LINQ to SQL can track. The row holds sample and
' crop details, key columns and audit dates, and each setter raises PropertyChanging and
' PropertyChanged only when the value really changes. The row has a parent and children. LabTest
' points to a parent whose LabTestCSBPs collection holds this row. LabTestCSBPSoils holds child
' LabTestCSBPSoil rows matched on the same UserID and LabTestID. The LabTest setter keeps the
' parent side in step, and the attach and detach callbacks that the soil set calls on each add and
' remove keep the child side in step. Once the parent reference has a value, the UserID and
' LabTestID setters throw, so change the parent through LabTest.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel


   
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.LabTestCSBP")>  _
Public Class LabTestCSBP
	Implements INotifyPropertyChanging, INotifyPropertyChanged
	
	''' <summary>
	''' Shared by all instances so no arguments object is allocated per change; the empty name tells
	''' listeners something is changing, not which property.
	''' </summary>
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _CentralLabTestID As Integer
	
	Private _UserID As Integer
	
	Private _LabTestID As Integer
	
	Private _AnalysisDate As Date
	
	Private _ReceivedDate As Date
	
	Private _CSBPSampleTypeID As Integer
	
	Private _SampleTypeOther As String
	
	Private _CSBPBacreHortiTypeID As Integer
	
	Private _BacreHortiTypeOther As String
	
	Private _CSBPZoneID As Integer
	
	Private _PU0BacreCropID As System.Nullable(Of Integer)
	
	Private _PU0BacreCropOther As String
	
	Private _PU0HortiCropID As System.Nullable(Of Integer)
	
	Private _PU0HortiCropOther As String
	
	Private _PU1BacreCropID As System.Nullable(Of Integer)
	
	Private _PU1BacreCropOther As String
	
	Private _PU1HortiCropID As System.Nullable(Of Integer)
	
	Private _PU1HortiCropOther As String
	
	Private _PU0CropVariety As String
	
	Private _PU0CropTargetYield As System.Nullable(Of Double)
	
	Private _PU0CropTargetQuality As String
	
	Private _DateCreated As Date
	
	Private _DateModified As Date
	
	Private _UpdateVer As System.Data.Linq.Binary
	
	''' <summary>
	''' Holds the child soil rows; every add or remove passes through attach_LabTestCSBPSoils or
	''' detach_LabTestCSBPSoils.
	''' </summary>
	Private _LabTestCSBPSoils As EntitySet(Of LabTestCSBPSoil)
	
	''' <summary>
	''' HasLoadedOrAssignedValue on this holder starts False and turns True after a load or any
	''' assignment, even of Nothing; after that the two ID setters refuse changes.
	''' </summary>
	Private _LabTest As EntityRef(Of LabTest)
	
	Public Sub New()
		MyBase.New
		' Both holders are created here because every association getter and setter uses them
		' without a Nothing check. The two delegates make the set call back into this object
		' whenever a soil row enters or leaves it.
		Me._LabTestCSBPSoils = New EntitySet(Of LabTestCSBPSoil)(AddressOf Me.attach_LabTestCSBPSoils, AddressOf Me.detach_LabTestCSBPSoils)
		Me._LabTest = New EntityRef(Of LabTest)()
	End Sub
	
	''' <summary>
	''' The database fills in this identity key, and AutoSync.OnInsert copies it back after insert,
	''' so an unsaved object reads 0. UpdateCheck.Never on every column leaves conflict detection to
	''' UpdateVer.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralLabTestID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property CentralLabTestID() As Integer
		Get
			Return Me._CentralLabTestID
		End Get
		Set
			If ((Me._CentralLabTestID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._CentralLabTestID = value
				Me.SendPropertyChanged("CentralLabTestID")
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
				' Changing half of the composite key while a parent is attached would leave the
				' key disagreeing with it, so the value is refused before any event fires;
				' LabTestID has the same guard.
				If Me._LabTest.HasLoadedOrAssignedValue Then
					Throw New ForeignKeyReferenceAlreadyHasValueException()
				End If
				Me.SendPropertyChanging
				Me._UserID = value
				Me.SendPropertyChanged("UserID")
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
	
	''' <summary>
	''' A Date that was never set holds 1/1/0001, which a SQL Server DateTime column cannot store,
	''' so this NOT NULL column needs a real value before insert; DateCreated, DateModified and
	''' ReceivedDate are the same.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AnalysisDate", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property AnalysisDate() As Date
		Get
			Return Me._AnalysisDate
		End Get
		Set
			If ((Me._AnalysisDate = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._AnalysisDate = value
				Me.SendPropertyChanged("AnalysisDate")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ReceivedDate", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property ReceivedDate() As Date
		Get
			Return Me._ReceivedDate
		End Get
		Set
			If ((Me._ReceivedDate = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._ReceivedDate = value
				Me.SendPropertyChanged("ReceivedDate")
			End If
		End Set
	End Property
	
	''' <summary>
	''' These required integer codes have no association mapped in this class, so whatever is
	''' assigned is stored as-is and no related row is looked up here.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CSBPSampleTypeID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property CSBPSampleTypeID() As Integer
		Get
			Return Me._CSBPSampleTypeID
		End Get
		Set
			If ((Me._CSBPSampleTypeID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._CSBPSampleTypeID = value
				Me.SendPropertyChanged("CSBPSampleTypeID")
			End If
		End Set
	End Property
	
	''' <summary>
	''' This setter does not check the VarChar(50) limit. String.Equals compares ordinally, and
	''' Nothing equals only Nothing, so switching between Nothing and an empty string still raises
	''' both events.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SampleTypeOther", DbType:="VarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SampleTypeOther() As String
		Get
			Return Me._SampleTypeOther
		End Get
		Set
			If (String.Equals(Me._SampleTypeOther, value) = false) Then
				Me.SendPropertyChanging
				Me._SampleTypeOther = value
				Me.SendPropertyChanged("SampleTypeOther")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CSBPBacreHortiTypeID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property CSBPBacreHortiTypeID() As Integer
		Get
			Return Me._CSBPBacreHortiTypeID
		End Get
		Set
			If ((Me._CSBPBacreHortiTypeID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._CSBPBacreHortiTypeID = value
				Me.SendPropertyChanged("CSBPBacreHortiTypeID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BacreHortiTypeOther", DbType:="VarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property BacreHortiTypeOther() As String
		Get
			Return Me._BacreHortiTypeOther
		End Get
		Set
			If (String.Equals(Me._BacreHortiTypeOther, value) = false) Then
				Me.SendPropertyChanging
				Me._BacreHortiTypeOther = value
				Me.SendPropertyChanged("BacreHortiTypeOther")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CSBPZoneID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property CSBPZoneID() As Integer
		Get
			Return Me._CSBPZoneID
		End Get
		Set
			If ((Me._CSBPZoneID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._CSBPZoneID = value
				Me.SendPropertyChanged("CSBPZoneID")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Optional code; Nothing is written as NULL, and Nullable Equals treats Nothing against
	''' Nothing as unchanged, so no events fire. The other PU0/PU1 crop IDs follow the same rule.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PU0BacreCropID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property PU0BacreCropID() As System.Nullable(Of Integer)
		Get
			Return Me._PU0BacreCropID
		End Get
		Set
			If (Me._PU0BacreCropID.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._PU0BacreCropID = value
				Me.SendPropertyChanged("PU0BacreCropID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PU0BacreCropOther", DbType:="VarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property PU0BacreCropOther() As String
		Get
			Return Me._PU0BacreCropOther
		End Get
		Set
			If (String.Equals(Me._PU0BacreCropOther, value) = false) Then
				Me.SendPropertyChanging
				Me._PU0BacreCropOther = value
				Me.SendPropertyChanged("PU0BacreCropOther")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PU0HortiCropID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property PU0HortiCropID() As System.Nullable(Of Integer)
		Get
			Return Me._PU0HortiCropID
		End Get
		Set
			If (Me._PU0HortiCropID.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._PU0HortiCropID = value
				Me.SendPropertyChanged("PU0HortiCropID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PU0HortiCropOther", DbType:="VarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property PU0HortiCropOther() As String
		Get
			Return Me._PU0HortiCropOther
		End Get
		Set
			If (String.Equals(Me._PU0HortiCropOther, value) = false) Then
				Me.SendPropertyChanging
				Me._PU0HortiCropOther = value
				Me.SendPropertyChanged("PU0HortiCropOther")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PU1BacreCropID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property PU1BacreCropID() As System.Nullable(Of Integer)
		Get
			Return Me._PU1BacreCropID
		End Get
		Set
			If (Me._PU1BacreCropID.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._PU1BacreCropID = value
				Me.SendPropertyChanged("PU1BacreCropID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PU1BacreCropOther", DbType:="VarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property PU1BacreCropOther() As String
		Get
			Return Me._PU1BacreCropOther
		End Get
		Set
			If (String.Equals(Me._PU1BacreCropOther, value) = false) Then
				Me.SendPropertyChanging
				Me._PU1BacreCropOther = value
				Me.SendPropertyChanged("PU1BacreCropOther")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PU1HortiCropID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property PU1HortiCropID() As System.Nullable(Of Integer)
		Get
			Return Me._PU1HortiCropID
		End Get
		Set
			If (Me._PU1HortiCropID.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._PU1HortiCropID = value
				Me.SendPropertyChanged("PU1HortiCropID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PU1HortiCropOther", DbType:="VarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property PU1HortiCropOther() As String
		Get
			Return Me._PU1HortiCropOther
		End Get
		Set
			If (String.Equals(Me._PU1HortiCropOther, value) = false) Then
				Me.SendPropertyChanging
				Me._PU1HortiCropOther = value
				Me.SendPropertyChanged("PU1HortiCropOther")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PU0CropVariety", DbType:="VarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property PU0CropVariety() As String
		Get
			Return Me._PU0CropVariety
		End Get
		Set
			If (String.Equals(Me._PU0CropVariety, value) = false) Then
				Me.SendPropertyChanging
				Me._PU0CropVariety = value
				Me.SendPropertyChanged("PU0CropVariety")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Nullable(Of Double).Equals defers to Double.Equals, which counts NaN equal to NaN, so
	''' assigning NaN twice raises events only the first time.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PU0CropTargetYield", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property PU0CropTargetYield() As System.Nullable(Of Double)
		Get
			Return Me._PU0CropTargetYield
		End Get
		Set
			If (Me._PU0CropTargetYield.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._PU0CropTargetYield = value
				Me.SendPropertyChanged("PU0CropTargetYield")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PU0CropTargetQuality", DbType:="VarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property PU0CropTargetQuality() As String
		Get
			Return Me._PU0CropTargetQuality
		End Get
		Set
			If (String.Equals(Me._PU0CropTargetQuality, value) = false) Then
				Me.SendPropertyChanging
				Me._PU0CropTargetQuality = value
				Me.SendPropertyChanged("PU0CropTargetQuality")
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
	''' makes it the value compared to detect a concurrent change.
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
	
	''' <summary>
	''' Keys pair by position: this row's UserID and LabTestID match the same columns on each soil
	''' row. Without IsForeignKey, this side is the parent of the link.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="LabTestCSBP_LabTestCSBPSoil", Storage:="_LabTestCSBPSoils", ThisKey:="UserID,LabTestID", OtherKey:="UserID,LabTestID")>  _
	Public Property LabTestCSBPSoils() As EntitySet(Of LabTestCSBPSoil)
		Get
			Return Me._LabTestCSBPSoils
		End Get
		Set
			' Assign moves the given entities into the existing set instead of replacing the set
			' object, so the attach and detach delegates stay wired.
			Me._LabTestCSBPSoils.Assign(value)
		End Set
	End Property
	
	''' <summary>
	''' The key is listed as LabTestID,UserID on both sides, so each column still pairs with its
	''' namesake.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="LabTest_LabTestCSBP", Storage:="_LabTest", ThisKey:="LabTestID,UserID", OtherKey:="LabTestID,UserID", IsForeignKey:=true)>  _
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
					previousValue.LabTestCSBPs.Remove(Me)
				End If
				Me._LabTest.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.LabTestCSBPs.Add(Me)
					' The backing fields are written because the ID setters would throw now that
					' the reference is set; a parent with LabTestID 12 and UserID 5 gives this row
					' 12 and 5.
					Me._LabTestID = value.LabTestID
					Me._UserID = value.UserID
				Else
					' CType(Nothing, Integer) is 0, so detaching resets both key parts to 0.
					Me._LabTestID = CType(Nothing,Integer)
					Me._UserID = CType(Nothing,Integer)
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
	
	Private Sub attach_LabTestCSBPSoils(ByVal entity As LabTestCSBPSoil) 
		' This row announces a change before the soil row is re-pointed, so a tracker also sees
		' this parent as touched; no PropertyChanged follows. Setting the soil's LabTestCSBP is
		' what moves the child's own reference.
		Me.SendPropertyChanging
		entity.LabTestCSBP = Me
	End Sub
	
	Private Sub detach_LabTestCSBPSoils(ByVal entity As LabTestCSBPSoil) 
		' Mirrors the attach callback: the parent announces a change, then the removed soil row's
		' LabTestCSBP is set to Nothing.
		Me.SendPropertyChanging
		entity.LabTestCSBP = Nothing
	End Sub
	
End Class
