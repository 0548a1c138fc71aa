' Maps two database tables onto LINQ to SQL entity classes: a lab test row and its analyte rows,
' linked parent to child by matching the parent's UserID, ClientFileNameGUID and ID against the
' child's UserID, ClientFileNameGUID and LabTestID. Every mapped setter follows one pattern:
' return early if the value is unchanged, raise PropertyChanging, store into the field named by
' the column attribute's Storage, then raise PropertyChanged with the property name, which is how
' a DataContext tracking these objects learns what changed. The two ends of the relationship keep
' each other in step. Adding or removing an analyte through the parent's EntitySet calls back into
' the analyte's BPAM_LabTest setter. That setter in turn edits the parent's set and copies the
' parent's key values into the child's foreign-key fields, so those fields can only be set
' directly while no parent reference is loaded or assigned.
Option Strict On
Option Explicit On


''' <summary>
''' Parent entity for dbo.BPAM_LabTest. Its primary key is the identity column CentralLabTestID, but
''' the child association does not use it; children match on UserID, ClientFileNameGUID and ID.
''' Children copy those values when they are attached, and nothing here pushes later edits of them
''' out to children already attached.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.BPAM_LabTest")>  _
Public Class BPAM_LabTest
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	''' <summary>
	''' One shared argument object with an empty property name is reused for every PropertyChanging
	''' event on every instance. Listeners therefore learn that something is about to change but not
	''' which property, and no new object is allocated per setter call.
	''' </summary>
	Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
	
	Private _CentralLabTestID As Integer
	
	Private _UserID As Integer
	
	Private _ClientFileName As String
	
	Private _ID As Integer
	
	Private _Barcode As String
	
	Private _PaddockID As System.Nullable(Of Integer)
	
	Private _TestType As String
	
	Private _SampleDate As System.Nullable(Of Date)
	
	Private _PlantDate As System.Nullable(Of Date)
	
	Private _CropType As String
	
	Private _Variety As String
	
	Private _CropOther As String
	
	Private _GrowthStage As String
	
	Private _Sequence As System.Nullable(Of Integer)
	
	Private _PadSectionName As String
	
	Private _SampleType As String
	
	Private _LatitudeGPS As System.Nullable(Of Double)
	
	Private _LongitudeGPS As System.Nullable(Of Double)
	
	Private _DateModified As System.Nullable(Of Date)
	
	Private _UniqueRefLocal As System.Nullable(Of System.Guid)
	
	Private _IsActive As Boolean
	
	Private _ClientFileNameGUID As String
	
	''' <summary>
	''' Holds the child analytes. The constructor creates it with attach and detach callbacks, so
	''' each Add or Remove on the set also rewires the child's back-reference.
	''' </summary>
	Private _BPAM_LabTestAnalytes As System.Data.Linq.EntitySet(Of BPAM_LabTestAnalyte)
	
	''' <summary>
	''' Database-generated identity and primary key. AutoSync.OnInsert makes LINQ to SQL copy the
	''' generated value back into this field after the row is inserted; before that, a new object
	''' keeps whatever was last stored here, 0 by default.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralLabTestID", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property CentralLabTestID() As Integer
		Get
			Return Me._CentralLabTestID
		End Get
		Set
			' Integer and Boolean properties compare with =, so assigning the current value raises
			' neither event.
			If ((Me._CentralLabTestID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._CentralLabTestID = value
				Me.SendPropertyChanged("CentralLabTestID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="Int NOT NULL")>  _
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
	
	''' <summary>
	''' The VarChar(100) length is not checked by the setter; any string length is accepted here.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientFileName", DbType:="VarChar(100)")>  _
	Public Property ClientFileName() As String
		Get
			Return Me._ClientFileName
		End Get
		Set
			' Shared String.Equals does not throw on Nothing and treats two Nothing values as
			' equal, but Nothing and an empty string differ, so switching between them raises both
			' events. The comparison is ordinal and case-sensitive: changing "abc" to "ABC" counts
			' as a change.
			If (String.Equals(Me._ClientFileName, value) = false) Then
				Me.SendPropertyChanging
				Me._ClientFileName = value
				Me.SendPropertyChanged("ClientFileName")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ID", DbType:="Int NOT NULL")>  _
	Public Property ID() As Integer
		Get
			Return Me._ID
		End Get
		Set
			If ((Me._ID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._ID = value
				Me.SendPropertyChanged("ID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Barcode", DbType:="NVarChar(50)")>  _
	Public Property Barcode() As String
		Get
			Return Me._Barcode
		End Get
		Set
			If (String.Equals(Me._Barcode, value) = false) Then
				Me.SendPropertyChanging
				Me._Barcode = value
				Me.SendPropertyChanged("Barcode")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PaddockID", DbType:="Int")>  _
	Public Property PaddockID() As System.Nullable(Of Integer)
		Get
			Return Me._PaddockID
		End Get
		Set
			' Nullable Equals returns True when both sides have no value, so assigning Nothing
			' over Nothing is a no-op. Nothing versus 0 is a change, because only one side has a
			' value.
			If (Me._PaddockID.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._PaddockID = value
				Me.SendPropertyChanged("PaddockID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TestType", DbType:="NVarChar(50)")>  _
	Public Property TestType() As String
		Get
			Return Me._TestType
		End Get
		Set
			If (String.Equals(Me._TestType, value) = false) Then
				Me.SendPropertyChanging
				Me._TestType = value
				Me.SendPropertyChanged("TestType")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SampleDate", DbType:="DateTime")>  _
	Public Property SampleDate() As System.Nullable(Of Date)
		Get
			Return Me._SampleDate
		End Get
		Set
			If (Me._SampleDate.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._SampleDate = value
				Me.SendPropertyChanged("SampleDate")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PlantDate", DbType:="DateTime")>  _
	Public Property PlantDate() As System.Nullable(Of Date)
		Get
			Return Me._PlantDate
		End Get
		Set
			If (Me._PlantDate.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._PlantDate = value
				Me.SendPropertyChanged("PlantDate")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CropType", DbType:="NVarChar(255)")>  _
	Public Property CropType() As String
		Get
			Return Me._CropType
		End Get
		Set
			If (String.Equals(Me._CropType, value) = false) Then
				Me.SendPropertyChanging
				Me._CropType = value
				Me.SendPropertyChanged("CropType")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Variety", DbType:="NVarChar(50)")>  _
	Public Property Variety() As String
		Get
			Return Me._Variety
		End Get
		Set
			If (String.Equals(Me._Variety, value) = false) Then
				Me.SendPropertyChanging
				Me._Variety = value
				Me.SendPropertyChanged("Variety")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CropOther", DbType:="NVarChar(50)")>  _
	Public Property CropOther() As String
		Get
			Return Me._CropOther
		End Get
		Set
			If (String.Equals(Me._CropOther, value) = false) Then
				Me.SendPropertyChanging
				Me._CropOther = value
				Me.SendPropertyChanged("CropOther")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GrowthStage", DbType:="NVarChar(50)")>  _
	Public Property GrowthStage() As String
		Get
			Return Me._GrowthStage
		End Get
		Set
			If (String.Equals(Me._GrowthStage, value) = false) Then
				Me.SendPropertyChanging
				Me._GrowthStage = value
				Me.SendPropertyChanged("GrowthStage")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Sequence", DbType:="Int")>  _
	Public Property Sequence() As System.Nullable(Of Integer)
		Get
			Return Me._Sequence
		End Get
		Set
			If (Me._Sequence.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Sequence = value
				Me.SendPropertyChanged("Sequence")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PadSectionName", DbType:="NVarChar(100)")>  _
	Public Property PadSectionName() As String
		Get
			Return Me._PadSectionName
		End Get
		Set
			If (String.Equals(Me._PadSectionName, value) = false) Then
				Me.SendPropertyChanging
				Me._PadSectionName = value
				Me.SendPropertyChanged("PadSectionName")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SampleType", DbType:="NVarChar(50)")>  _
	Public Property SampleType() As String
		Get
			Return Me._SampleType
		End Get
		Set
			If (String.Equals(Me._SampleType, value) = false) Then
				Me.SendPropertyChanging
				Me._SampleType = value
				Me.SendPropertyChanged("SampleType")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LatitudeGPS", DbType:="Float")>  _
	Public Property LatitudeGPS() As System.Nullable(Of Double)
		Get
			Return Me._LatitudeGPS
		End Get
		Set
			' For the Double columns, Nullable Equals defers to Double.Equals, which treats NaN as
			' equal to NaN, unlike the = operator. Re-assigning NaN over NaN therefore raises no
			' events.
			If (Me._LatitudeGPS.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._LatitudeGPS = value
				Me.SendPropertyChanged("LatitudeGPS")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LongitudeGPS", DbType:="Float")>  _
	Public Property LongitudeGPS() As System.Nullable(Of Double)
		Get
			Return Me._LongitudeGPS
		End Get
		Set
			If (Me._LongitudeGPS.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._LongitudeGPS = value
				Me.SendPropertyChanged("LongitudeGPS")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateModified", DbType:="DateTime")>  _
	Public Property DateModified() As System.Nullable(Of Date)
		Get
			Return Me._DateModified
		End Get
		Set
			If (Me._DateModified.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._DateModified = value
				Me.SendPropertyChanged("DateModified")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UniqueRefLocal", DbType:="UniqueIdentifier")>  _
	Public Property UniqueRefLocal() As System.Nullable(Of System.Guid)
		Get
			Return Me._UniqueRefLocal
		End Get
		Set
			If (Me._UniqueRefLocal.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._UniqueRefLocal = value
				Me.SendPropertyChanged("UniqueRefLocal")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IsActive", DbType:="Bit NOT NULL")>  _
	Public Property IsActive() As Boolean
		Get
			Return Me._IsActive
		End Get
		Set
			If ((Me._IsActive = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._IsActive = value
				Me.SendPropertyChanged("IsActive")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientFileNameGUID", DbType:="VarChar(100)")>  _
	Public Property ClientFileNameGUID() As String
		Get
			Return Me._ClientFileNameGUID
		End Get
		Set
			If (String.Equals(Me._ClientFileNameGUID, value) = false) Then
				Me.SendPropertyChanging
				Me._ClientFileNameGUID = value
				Me.SendPropertyChanged("ClientFileNameGUID")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Pairs this row with analytes whose UserID, ClientFileNameGUID and LabTestID equal this row's
	''' UserID, ClientFileNameGUID and ID, position by position. Example: a test with UserID 7,
	''' ClientFileNameGUID "abc" and ID 3 owns analytes carrying 7, "abc" and LabTestID 3.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="BPAM_LabTest_BPAM_LabTestAnalyte", Storage:="_BPAM_LabTestAnalytes", ThisKey:="UserID,ClientFileNameGUID,ID", OtherKey:="UserID,ClientFileNameGUID,LabTestID")>  _
	Public Property BPAM_LabTestAnalytes() As System.Data.Linq.EntitySet(Of BPAM_LabTestAnalyte)
		Get
			Return Me._BPAM_LabTestAnalytes
		End Get
		Set
			' Assign replaces the contents of the existing EntitySet instead of swapping in
			' another object, so the callbacks wired in the constructor stay attached.
			Me._BPAM_LabTestAnalytes.Assign(value)
		End Set
	End Property
	
	Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Public Sub New()
		MyBase.New
		' The set must exist before anything touches BPAM_LabTestAnalytes, because both accessors
		' dereference the field directly. The two AddressOf callbacks are what tie Add and Remove
		' on the set to the child's BPAM_LabTest setter.
		Me._BPAM_LabTestAnalytes = New System.Data.Linq.EntitySet(Of BPAM_LabTestAnalyte)(AddressOf Me.attach_BPAM_LabTestAnalytes, AddressOf Me.detach_BPAM_LabTestAnalytes)
	End Sub
	
	''' <summary>
	''' Raises PropertyChanging only when at least one handler is subscribed; PropertyChangingEvent
	''' is the hidden delegate field Visual Basic generates for the event. It is Overridable, so a
	''' subclass can hook every change.
	''' </summary>
	Protected Overridable Sub SendPropertyChanging()
		If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
					= true) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	''' <summary>
	''' Builds a new argument object on each call so the property name travels with the event,
	''' unlike the shared empty-name arguments used for PropertyChanging.
	''' </summary>
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
					= true) Then
			RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
		End If
	End Sub
	
	''' <summary>
	''' Runs when an analyte is added to the set. It first announces that this parent is about to
	''' change, then points the child at this parent. The child's setter then copies the key values,
	''' or does nothing if the child already refers to this parent.
	''' </summary>
	Private Sub attach_BPAM_LabTestAnalytes(ByVal entity As BPAM_LabTestAnalyte)
		Me.SendPropertyChanging
		entity.BPAM_LabTest = Me
	End Sub
	
	''' <summary>
	''' Runs when an analyte is removed from the set. Clearing the back-reference makes the child
	''' reset UserID to 0 and ClientFileNameGUID and LabTestID to Nothing, unless the child had
	''' already cleared the reference itself.
	''' </summary>
	Private Sub detach_BPAM_LabTestAnalytes(ByVal entity As BPAM_LabTestAnalyte)
		Me.SendPropertyChanging
		entity.BPAM_LabTest = Nothing
	End Sub
End Class

''' <summary>
''' Child entity for dbo.BPAM_LabTestAnalyte. UserID, ClientFileNameGUID and LabTestID are both
''' ordinary columns and the foreign key to the parent test. ID is not part of that key and has no
''' guard.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.BPAM_LabTestAnalyte")>  _
Public Class BPAM_LabTestAnalyte
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
	
	Private _CentralLabTestAnalyteID As Integer
	
	Private _UserID As Integer
	
	Private _ClientFileName As String
	
	Private _ID As Integer
	
	Private _LabTestID As System.Nullable(Of Integer)
	
	Private _ResultText As String
	
	Private _ResultValue As System.Nullable(Of Double)
	
	Private _Description As String
	
	Private _Unit As String
	
	Private _AbbrName As String
	
	Private _aOrder As System.Nullable(Of Integer)
	
	Private _Decimals As System.Nullable(Of Integer)
	
	Private _AnalyteID As System.Nullable(Of Integer)
	
	Private _DateModified As System.Nullable(Of Date)
	
	Private _UniqueRefLocal As System.Nullable(Of System.Guid)
	
	Private _IsActive As Boolean
	
	Private _ClientFileNameGUID As String
	
	''' <summary>
	''' Holds the parent. HasLoadedOrAssignedValue turns True once a parent has been assigned
	''' through BPAM_LabTest or loaded, and from then on the three foreign-key setters reject direct
	''' edits.
	''' </summary>
	Private _BPAM_LabTest As System.Data.Linq.EntityRef(Of BPAM_LabTest)
	
	''' <summary>
	''' This row's own identity key, with the same AutoSync behaviour as the parent's
	''' CentralLabTestID; it plays no part in the link to the parent.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralLabTestAnalyteID", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="Int NOT NULL")>  _
	Public Property UserID() As Integer
		Get
			Return Me._UserID
		End Get
		Set
			If ((Me._UserID = value)  _
						= false) Then
				' Once a parent is loaded or assigned, the key must come from that parent, so a
				' direct edit throws ForeignKeyReferenceAlreadyHasValueException rather than
				' letting UserID disagree with it; change the parent through BPAM_LabTest instead.
				' The guard sits inside the changed-value test, so assigning the same value still
				' succeeds.
				If Me._BPAM_LabTest.HasLoadedOrAssignedValue Then
					Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
				End If
				Me.SendPropertyChanging
				Me._UserID = value
				Me.SendPropertyChanged("UserID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientFileName", DbType:="VarChar(100)")>  _
	Public Property ClientFileName() As String
		Get
			Return Me._ClientFileName
		End Get
		Set
			If (String.Equals(Me._ClientFileName, value) = false) Then
				Me.SendPropertyChanging
				Me._ClientFileName = value
				Me.SendPropertyChanged("ClientFileName")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ID", DbType:="Int NOT NULL")>  _
	Public Property ID() As Integer
		Get
			Return Me._ID
		End Get
		Set
			' No foreign-key guard here, because ID is not among the association's ThisKey
			' columns.
			If ((Me._ID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._ID = value
				Me.SendPropertyChanged("ID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LabTestID", DbType:="Int")>  _
	Public Property LabTestID() As System.Nullable(Of Integer)
		Get
			Return Me._LabTestID
		End Get
		Set
			If (Me._LabTestID.Equals(value) = false) Then
				' Same guard as UserID. Because Nullable Equals runs first, assigning Nothing over
				' Nothing passes even while a parent is loaded.
				If Me._BPAM_LabTest.HasLoadedOrAssignedValue Then
					Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
				End If
				Me.SendPropertyChanging
				Me._LabTestID = value
				Me.SendPropertyChanged("LabTestID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ResultText", DbType:="NVarChar(100)")>  _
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ResultValue", DbType:="Float")>  _
	Public Property ResultValue() As System.Nullable(Of Double)
		Get
			Return Me._ResultValue
		End Get
		Set
			If (Me._ResultValue.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._ResultValue = value
				Me.SendPropertyChanged("ResultValue")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Description", DbType:="NVarChar(255)")>  _
	Public Property Description() As String
		Get
			Return Me._Description
		End Get
		Set
			If (String.Equals(Me._Description, value) = false) Then
				Me.SendPropertyChanging
				Me._Description = value
				Me.SendPropertyChanged("Description")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Unit", DbType:="NVarChar(50)")>  _
	Public Property Unit() As String
		Get
			Return Me._Unit
		End Get
		Set
			If (String.Equals(Me._Unit, value) = false) Then
				Me.SendPropertyChanging
				Me._Unit = value
				Me.SendPropertyChanged("Unit")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AbbrName", DbType:="NVarChar(50)")>  _
	Public Property AbbrName() As String
		Get
			Return Me._AbbrName
		End Get
		Set
			If (String.Equals(Me._AbbrName, value) = false) Then
				Me.SendPropertyChanging
				Me._AbbrName = value
				Me.SendPropertyChanged("AbbrName")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_aOrder", DbType:="Int")>  _
	Public Property aOrder() As System.Nullable(Of Integer)
		Get
			Return Me._aOrder
		End Get
		Set
			If (Me._aOrder.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._aOrder = value
				Me.SendPropertyChanged("aOrder")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Decimals", DbType:="Int")>  _
	Public Property Decimals() As System.Nullable(Of Integer)
		Get
			Return Me._Decimals
		End Get
		Set
			If (Me._Decimals.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Decimals = value
				Me.SendPropertyChanged("Decimals")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AnalyteID", DbType:="Int")>  _
	Public Property AnalyteID() As System.Nullable(Of Integer)
		Get
			Return Me._AnalyteID
		End Get
		Set
			If (Me._AnalyteID.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._AnalyteID = value
				Me.SendPropertyChanged("AnalyteID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateModified", DbType:="DateTime")>  _
	Public Property DateModified() As System.Nullable(Of Date)
		Get
			Return Me._DateModified
		End Get
		Set
			If (Me._DateModified.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._DateModified = value
				Me.SendPropertyChanged("DateModified")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UniqueRefLocal", DbType:="UniqueIdentifier")>  _
	Public Property UniqueRefLocal() As System.Nullable(Of System.Guid)
		Get
			Return Me._UniqueRefLocal
		End Get
		Set
			If (Me._UniqueRefLocal.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._UniqueRefLocal = value
				Me.SendPropertyChanged("UniqueRefLocal")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IsActive", DbType:="Bit NOT NULL")>  _
	Public Property IsActive() As Boolean
		Get
			Return Me._IsActive
		End Get
		Set
			If ((Me._IsActive = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._IsActive = value
				Me.SendPropertyChanged("IsActive")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientFileNameGUID", DbType:="VarChar(100)")>  _
	Public Property ClientFileNameGUID() As String
		Get
			Return Me._ClientFileNameGUID
		End Get
		Set
			If (String.Equals(Me._ClientFileNameGUID, value) = false) Then
				' Third foreign-key guard. Only a real change (to a different string, or between
				' Nothing and a string) can reach the throw.
				If Me._BPAM_LabTest.HasLoadedOrAssignedValue Then
					Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
				End If
				Me.SendPropertyChanging
				Me._ClientFileNameGUID = value
				Me.SendPropertyChanged("ClientFileNameGUID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="BPAM_LabTest_BPAM_LabTestAnalyte", Storage:="_BPAM_LabTest", ThisKey:="UserID,ClientFileNameGUID,LabTestID", OtherKey:="UserID,ClientFileNameGUID,ID", IsForeignKey:=true)>  _
	Public Property BPAM_LabTest() As BPAM_LabTest
		Get
			' Returns the referenced parent; under a DataContext with deferred loading, the first
			' access may query the database.
			Return Me._BPAM_LabTest.Entity
		End Get
		Set
			' The body runs when the new parent is a different object (compared with Is, not by
			' key) or when the reference has never been loaded or assigned. In that second case
			' even Nothing proceeds: after UserID is set to 5 directly on a fresh analyte,
			' assigning Nothing here resets it to 0.
			Dim previousValue As BPAM_LabTest = Me._BPAM_LabTest.Entity
			If (((previousValue Is value)  _
						= false)  _
						OrElse (Me._BPAM_LabTest.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					' Clearing the reference before calling Remove matters. Remove triggers the
					' old parent's detach callback, which assigns Nothing back into this setter;
					' because the reference is already Nothing and assigned, that nested call
					' changes nothing and returns instead of calling Remove again.
					Me._BPAM_LabTest.Entity = Nothing
					previousValue.BPAM_LabTestAnalytes.Remove(Me)
				End If
				' Storing the new parent before Add has the same purpose for the attach callback:
				' its nested assignment finds the reference already equal and assigned, so it does
				' nothing.
				Me._BPAM_LabTest.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.BPAM_LabTestAnalytes.Add(Me)
					' The keys are written to the fields directly, bypassing the guarded setters
					' that would now throw and raising no separate events for them. Example: a
					' parent with UserID 7, ClientFileNameGUID "abc" and ID 3 gives this row 7,
					' "abc" and LabTestID 3.
					Me._UserID = value.UserID
					Me._ClientFileNameGUID = value.ClientFileNameGUID
					Me._LabTestID = CType(value.ID,Integer)
				Else
					' Detaching resets the keys to their defaults: UserID 0, ClientFileNameGUID
					' Nothing, and LabTestID with no value.
					Me._UserID = CType(Nothing,Integer)
					Me._ClientFileNameGUID = CType(Nothing,String)
					Me._LabTestID = CType(Nothing,System.Nullable(Of Integer))
				End If
				' Handlers watching the key properties by name must also react to this name, since
				' the key fields written above raised no events of their own.
				Me.SendPropertyChanged("BPAM_LabTest")
			End If
		End Set
	End Property
	
	Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Public Sub New()
		MyBase.New
		' Starts empty with HasLoadedOrAssignedValue False, so the foreign-key setters accept
		' direct values until a parent is assigned or loaded.
		Me._BPAM_LabTest = New System.Data.Linq.EntityRef(Of BPAM_LabTest)
	End Sub
	
	''' <summary>
	''' The foreign-key setters call this only after their guard passes, so a rejected edit raises
	''' no PropertyChanging.
	''' </summary>
	Protected Overridable Sub SendPropertyChanging()
		If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
					= true) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	''' <summary>
	''' Fires after the field has been stored, so a handler that reads the property sees the new
	''' value.
	''' </summary>
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
					= true) Then
			RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
		End If
	End Sub
End Class
