' Maps rows of two SQL Server tables onto LINQ to SQL entity objects: chemical-mix records in
' BPAM_ChemMix and stored map files in BPAM_FarmMaps. A DataContext reads each column straight
' into the private field named by the Storage setting of its Column attribute, and writes those
' fields back when changes are submitted. Every property setter follows the same order: compare
' the new value with the stored one, raise PropertyChanging, store the value, then raise
' PropertyChanged with the property name. Because of that order, the change tracker sees an object
' just before its first edit and can keep its original values for the UPDATE.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel

''' <summary>
''' Ties the class to the dbo.BPAM_ChemMix table, so a Table(Of BPAM_ChemMix) from a DataContext
''' queries and updates that table.
''' </summary>
<Table(Name:="dbo.BPAM_ChemMix")> _
Public Class BPAM_ChemMix
	Implements INotifyPropertyChanging, INotifyPropertyChanged
	
	#Region "Private Fields"
	''' <summary>
	''' The Storage settings in the Column attributes name these fields as strings, so renaming a
	''' field without changing its attribute breaks the mapping. When rows are loaded, values are
	''' written into these fields directly, so loading raises no change events.
	''' </summary>
	Private _CentralChemMixID As Integer
	
	Private _UserID As Integer
	
	Private _ClientFileName As String
	
	Private _ID As Integer
	
	Private _Use_ID As System.Nullable(Of Integer)
	
	Private _MixNum As System.Nullable(Of Integer)
	
	Private _Area As System.Nullable(Of Double)
	
	Private _Water As System.Nullable(Of Double)
	
	Private _Timing As System.Nullable(Of Integer)
	
	Private _Date As System.Nullable(Of Date)
	
	Private _mActual As System.Nullable(Of Boolean)
	
	Private _Notes As String
	
	Private _TargSpecies As String
	
	Private _PlantCond As String
	
	Private _Weather As String
	
	Private _SoilMoisture As String
	
	Private _WaterSource As String
	
	Private _WindDirection As String
	
	Private _WindSpeed As String
	
	Private _Temperature As System.Nullable(Of Double)
	
	Private _Humidity As System.Nullable(Of Double)
	
	Private _Operator As String
	
	Private _pRain As System.Nullable(Of Double)
	
	Private _Rain As System.Nullable(Of Double)
	
	Private _nRain As System.Nullable(Of Double)
	
	Private _machRef As System.Nullable(Of Integer)
	
	Private _sMethod As String
	
	Private _operID As System.Nullable(Of Integer)
	
	Private _DeltaT As System.Nullable(Of Double)
	
	Private _Nozzle As String
	
	Private _mixShp As System.Data.Linq.Binary
	
	Private _pcArea As System.Nullable(Of Double)
	
	Private _Rconc As System.Nullable(Of Double)
	
	Private _ExcMix As System.Nullable(Of Boolean)
	
	Private _DateModified As System.Nullable(Of Date)
	
	Private _UniqueRefLocal As System.Nullable(Of System.Guid)
	
	Private _IsActive As Boolean
	
	Private _ClientFileNameGUID As String
	#End Region
	
	''' <summary>
	''' A public parameterless constructor lets LINQ to SQL create the objects it fills from query
	''' results.
	''' </summary>
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' Identity primary key: the database assigns it, and AutoSync.OnInsert copies the new value
	''' back into the object after SubmitChanges inserts the row. Until then a new object holds the
	''' Integer default of 0.
	''' </summary>
	<Column(Storage:="_CentralChemMixID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property CentralChemMixID() As Integer
		Get
			Return Me._CentralChemMixID
		End Get
		Set
			' The setter only acts when the value differs, so assigning 5 over a stored 5 raises
			' no events and does not mark the row as changed.
			If ((Me._CentralChemMixID = value)  _
						= false) Then
				' Raised before the field is overwritten, so the tracker can still read the old
				' value when it captures the original state.
				Me.SendPropertyChanging
				Me._CentralChemMixID = value
				Me.SendPropertyChanged("CentralChemMixID")
			End If
		End Set
	End Property
	
	''' <summary>
	''' NOT NULL Integer column: a new object that never sets UserID is inserted with 0, not NULL.
	''' </summary>
	<Column(Storage:="_UserID", DbType:="Int NOT NULL")>  _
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
	''' Nothing in the class limits the length, so the database alone enforces the 100-character
	''' size of the column when changes are submitted.
	''' </summary>
	<Column(Storage:="_ClientFileName", DbType:="VarChar(100)")>  _
	Public Property ClientFileName() As String
		Get
			Return Me._ClientFileName
		End Get
		Set
			' The shared String.Equals accepts Nothing on either side and compares by ordinal
			' value. So Nothing to "" counts as a change, and so does "abc" to "ABC".
			If (String.Equals(Me._ClientFileName, value) = false) Then
				Me.SendPropertyChanging
				Me._ClientFileName = value
				Me.SendPropertyChanged("ClientFileName")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Distinct from CentralChemMixID: it is neither the key nor generated by the database, so the
	''' caller must supply it, and 0 is stored if they don't.
	''' </summary>
	<Column(Storage:="_ID", DbType:="Int NOT NULL")>  _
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
	
	<Column(Storage:="_Use_ID", DbType:="Int")>  _
	Public Property Use_ID() As System.Nullable(Of Integer)
		Get
			Return Me._Use_ID
		End Get
		Set
			' Nullable equality treats two Nothing values as equal and Nothing as different from
			' 0. So setting 0 on an empty Use_ID raises events, but setting Nothing on an empty
			' one does not.
			If (Me._Use_ID.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Use_ID = value
				Me.SendPropertyChanged("Use_ID")
			End If
		End Set
	End Property
	
	<Column(Storage:="_MixNum", DbType:="Int")>  _
	Public Property MixNum() As System.Nullable(Of Integer)
		Get
			Return Me._MixNum
		End Get
		Set
			If (Me._MixNum.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._MixNum = value
				Me.SendPropertyChanged("MixNum")
			End If
		End Set
	End Property
	
	<Column(Storage:="_Area", DbType:="Float")>  _
	Public Property Area() As System.Nullable(Of Double)
		Get
			Return Me._Area
		End Get
		Set
			' Doubles are compared exactly, so 0.1 + 0.2 written over a stored 0.3 counts as a
			' change, because the two values differ in the last bit.
			If (Me._Area.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Area = value
				Me.SendPropertyChanged("Area")
			End If
		End Set
	End Property
	
	<Column(Storage:="_Water", DbType:="Float")>  _
	Public Property Water() As System.Nullable(Of Double)
		Get
			Return Me._Water
		End Get
		Set
			If (Me._Water.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Water = value
				Me.SendPropertyChanged("Water")
			End If
		End Set
	End Property
	
	<Column(Storage:="_Timing", DbType:="Int")>  _
	Public Property Timing() As System.Nullable(Of Integer)
		Get
			Return Me._Timing
		End Get
		Set
			If (Me._Timing.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Timing = value
				Me.SendPropertyChanged("Timing")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Name:="Date" sets the SQL column name explicitly, and the brackets let the VB keyword serve
	''' as the property name. PropertyChanged reports it as "Date".
	''' </summary>
	<Column(Name:="Date", Storage:="_Date", DbType:="DateTime")>  _
	Public Property [Date]() As System.Nullable(Of Date)
		Get
			Return Me._Date
		End Get
		Set
			If (Me._Date.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Date = value
				Me.SendPropertyChanged("Date")
			End If
		End Set
	End Property
	
	<Column(Storage:="_mActual", DbType:="Bit")>  _
	Public Property mActual() As System.Nullable(Of Boolean)
		Get
			Return Me._mActual
		End Get
		Set
			If (Me._mActual.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._mActual = value
				Me.SendPropertyChanged("mActual")
			End If
		End Set
	End Property
	
	''' <summary>
	''' NText cannot be compared in a SQL WHERE clause, so UpdateCheck.Never leaves Notes out of the
	''' optimistic concurrency check. The other columns use the default check, so if another user
	''' changed any of them, SubmitChanges throws a ChangeConflictException instead of overwriting.
	''' </summary>
	<Column(Storage:="_Notes", DbType:="NText", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Notes() As String
		Get
			Return Me._Notes
		End Get
		Set
			If (String.Equals(Me._Notes, value) = false) Then
				Me.SendPropertyChanging
				Me._Notes = value
				Me.SendPropertyChanged("Notes")
			End If
		End Set
	End Property
	
	<Column(Storage:="_TargSpecies", DbType:="NVarChar(100)")>  _
	Public Property TargSpecies() As String
		Get
			Return Me._TargSpecies
		End Get
		Set
			If (String.Equals(Me._TargSpecies, value) = false) Then
				Me.SendPropertyChanging
				Me._TargSpecies = value
				Me.SendPropertyChanged("TargSpecies")
			End If
		End Set
	End Property
	
	<Column(Storage:="_PlantCond", DbType:="NVarChar(100)")>  _
	Public Property PlantCond() As String
		Get
			Return Me._PlantCond
		End Get
		Set
			If (String.Equals(Me._PlantCond, value) = false) Then
				Me.SendPropertyChanging
				Me._PlantCond = value
				Me.SendPropertyChanged("PlantCond")
			End If
		End Set
	End Property
	
	<Column(Storage:="_Weather", DbType:="NVarChar(100)")>  _
	Public Property Weather() As String
		Get
			Return Me._Weather
		End Get
		Set
			If (String.Equals(Me._Weather, value) = false) Then
				Me.SendPropertyChanging
				Me._Weather = value
				Me.SendPropertyChanged("Weather")
			End If
		End Set
	End Property
	
	<Column(Storage:="_SoilMoisture", DbType:="NVarChar(100)")>  _
	Public Property SoilMoisture() As String
		Get
			Return Me._SoilMoisture
		End Get
		Set
			If (String.Equals(Me._SoilMoisture, value) = false) Then
				Me.SendPropertyChanging
				Me._SoilMoisture = value
				Me.SendPropertyChanged("SoilMoisture")
			End If
		End Set
	End Property
	
	<Column(Storage:="_WaterSource", DbType:="NVarChar(100)")>  _
	Public Property WaterSource() As String
		Get
			Return Me._WaterSource
		End Get
		Set
			If (String.Equals(Me._WaterSource, value) = false) Then
				Me.SendPropertyChanging
				Me._WaterSource = value
				Me.SendPropertyChanged("WaterSource")
			End If
		End Set
	End Property
	
	<Column(Storage:="_WindDirection", DbType:="NVarChar(50)")>  _
	Public Property WindDirection() As String
		Get
			Return Me._WindDirection
		End Get
		Set
			If (String.Equals(Me._WindDirection, value) = false) Then
				Me.SendPropertyChanging
				Me._WindDirection = value
				Me.SendPropertyChanged("WindDirection")
			End If
		End Set
	End Property
	
	<Column(Storage:="_WindSpeed", DbType:="NVarChar(20)")>  _
	Public Property WindSpeed() As String
		Get
			Return Me._WindSpeed
		End Get
		Set
			If (String.Equals(Me._WindSpeed, value) = false) Then
				Me.SendPropertyChanging
				Me._WindSpeed = value
				Me.SendPropertyChanged("WindSpeed")
			End If
		End Set
	End Property
	
	<Column(Storage:="_Temperature", DbType:="Float")>  _
	Public Property Temperature() As System.Nullable(Of Double)
		Get
			Return Me._Temperature
		End Get
		Set
			If (Me._Temperature.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Temperature = value
				Me.SendPropertyChanged("Temperature")
			End If
		End Set
	End Property
	
	<Column(Storage:="_Humidity", DbType:="Float")>  _
	Public Property Humidity() As System.Nullable(Of Double)
		Get
			Return Me._Humidity
		End Get
		Set
			If (Me._Humidity.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Humidity = value
				Me.SendPropertyChanged("Humidity")
			End If
		End Set
	End Property
	
	''' <summary>
	''' The brackets escape the VB keyword Operator, and the attribute maps the property to the
	''' column of the same name.
	''' </summary>
	<Column(Name:="Operator", Storage:="_Operator", DbType:="NVarChar(50)")>  _
	Public Property [Operator]() As String
		Get
			Return Me._Operator
		End Get
		Set
			If (String.Equals(Me._Operator, value) = false) Then
				Me.SendPropertyChanging
				Me._Operator = value
				Me.SendPropertyChanged("Operator")
			End If
		End Set
	End Property
	
	<Column(Storage:="_pRain", DbType:="Float")>  _
	Public Property pRain() As System.Nullable(Of Double)
		Get
			Return Me._pRain
		End Get
		Set
			If (Me._pRain.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._pRain = value
				Me.SendPropertyChanged("pRain")
			End If
		End Set
	End Property
	
	<Column(Storage:="_Rain", DbType:="Float")>  _
	Public Property Rain() As System.Nullable(Of Double)
		Get
			Return Me._Rain
		End Get
		Set
			If (Me._Rain.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Rain = value
				Me.SendPropertyChanged("Rain")
			End If
		End Set
	End Property
	
	<Column(Storage:="_nRain", DbType:="Float")>  _
	Public Property nRain() As System.Nullable(Of Double)
		Get
			Return Me._nRain
		End Get
		Set
			If (Me._nRain.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._nRain = value
				Me.SendPropertyChanged("nRain")
			End If
		End Set
	End Property
	
	<Column(Storage:="_machRef", DbType:="Int")>  _
	Public Property machRef() As System.Nullable(Of Integer)
		Get
			Return Me._machRef
		End Get
		Set
			If (Me._machRef.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._machRef = value
				Me.SendPropertyChanged("machRef")
			End If
		End Set
	End Property
	
	<Column(Storage:="_sMethod", DbType:="NVarChar(100)")>  _
	Public Property sMethod() As String
		Get
			Return Me._sMethod
		End Get
		Set
			If (String.Equals(Me._sMethod, value) = false) Then
				Me.SendPropertyChanging
				Me._sMethod = value
				Me.SendPropertyChanged("sMethod")
			End If
		End Set
	End Property
	
	<Column(Storage:="_operID", DbType:="Int")>  _
	Public Property operID() As System.Nullable(Of Integer)
		Get
			Return Me._operID
		End Get
		Set
			If (Me._operID.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._operID = value
				Me.SendPropertyChanged("operID")
			End If
		End Set
	End Property
	
	<Column(Storage:="_DeltaT", DbType:="Float")>  _
	Public Property DeltaT() As System.Nullable(Of Double)
		Get
			Return Me._DeltaT
		End Get
		Set
			If (Me._DeltaT.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._DeltaT = value
				Me.SendPropertyChanged("DeltaT")
			End If
		End Set
	End Property
	
	<Column(Storage:="_Nozzle", DbType:="NVarChar(50)")>  _
	Public Property Nozzle() As String
		Get
			Return Me._Nozzle
		End Get
		Set
			If (String.Equals(Me._Nozzle, value) = false) Then
				Me.SendPropertyChanging
				Me._Nozzle = value
				Me.SendPropertyChanged("Nozzle")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Image data is held as a Binary and, like Notes, left out of the concurrency check.
	''' Object.Equals falls through to Binary.Equals, which compares byte contents, so assigning a
	''' new Binary with identical bytes raises no events.
	''' </summary>
	<Column(Storage:="_mixShp", DbType:="Image", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property mixShp() As System.Data.Linq.Binary
		Get
			Return Me._mixShp
		End Get
		Set
			If (Object.Equals(Me._mixShp, value) = false) Then
				Me.SendPropertyChanging
				Me._mixShp = value
				Me.SendPropertyChanged("mixShp")
			End If
		End Set
	End Property
	
	<Column(Storage:="_pcArea", DbType:="Float")>  _
	Public Property pcArea() As System.Nullable(Of Double)
		Get
			Return Me._pcArea
		End Get
		Set
			If (Me._pcArea.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._pcArea = value
				Me.SendPropertyChanged("pcArea")
			End If
		End Set
	End Property
	
	<Column(Storage:="_Rconc", DbType:="Float")>  _
	Public Property Rconc() As System.Nullable(Of Double)
		Get
			Return Me._Rconc
		End Get
		Set
			If (Me._Rconc.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Rconc = value
				Me.SendPropertyChanged("Rconc")
			End If
		End Set
	End Property
	
	<Column(Storage:="_ExcMix", DbType:="Bit")>  _
	Public Property ExcMix() As System.Nullable(Of Boolean)
		Get
			Return Me._ExcMix
		End Get
		Set
			If (Me._ExcMix.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._ExcMix = value
				Me.SendPropertyChanged("ExcMix")
			End If
		End Set
	End Property
	
	<Column(Storage:="_DateModified", DbType:="DateTime")>  _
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
	
	''' <summary>
	''' A nullable Guid column, independent of the string ClientFileNameGUID below. Setting
	''' Guid.Empty on a Nothing value counts as a change.
	''' </summary>
	<Column(Storage:="_UniqueRefLocal", DbType:="UniqueIdentifier")>  _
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
	
	''' <summary>
	''' NOT NULL Bit: a newly constructed object is False, and it is inserted as False unless the
	''' caller sets it.
	''' </summary>
	<Column(Storage:="_IsActive", DbType:="Bit NOT NULL")>  _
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
	
	''' <summary>
	''' Stored as VarChar(100) text, not as a UniqueIdentifier. Its equality follows the same
	''' ordinal, Nothing-aware rule as ClientFileName.
	''' </summary>
	<Column(Storage:="_ClientFileNameGUID", DbType:="VarChar(100)")>  _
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
	''' LINQ to SQL subscribes here when it attaches an object, and every setter raises it before
	''' changing its field.
	''' </summary>
	Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	''' <summary>
	''' Raised after the field has changed, with the property name as the SQL column maps it, for
	''' example "Date" and "Operator".
	''' </summary>
	Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	''' <summary>
	''' One shared instance with an empty property name serves every setter of every BPAM_ChemMix
	''' object, so no allocation happens per edit. Listeners learn that a change is coming but not
	''' which property will change.
	''' </summary>
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	''' <summary>
	''' When nobody has subscribed, nothing is raised and the setter simply stores the value.
	''' Overridable so a subclass can add its own handling before each change.
	''' </summary>
	Protected Overridable Sub SendPropertyChanging()
		If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
					= true) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	''' <summary>
	''' Unlike the changing event, each call builds fresh arguments so that handlers receive the
	''' exact property name passed by the setter.
	''' </summary>
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
					= true) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub
End Class

''' <summary>
''' Same entity pattern as BPAM_ChemMix, here mapped to dbo.BPAM_FarmMaps, which uses the plural
''' table name for a singular class.
''' </summary>
<Table(Name:="dbo.BPAM_FarmMaps")> _
Public Class BPAM_FarmMap
	Implements INotifyPropertyChanging, INotifyPropertyChanged
	
	#Region "Private Fields"
	''' <summary>
	''' As in BPAM_ChemMix, these names are referenced as strings by the Storage settings and are
	''' filled directly when rows load, without raising events.
	''' </summary>
	Private _CentralFarmMapsID As Integer
	
	Private _UserID As Integer
	
	Private _ClientFileName As String
	
	Private _ID As Integer
	
	Private _FarmID As System.Nullable(Of Integer)
	
	Private _MapName As String
	
	Private _MapFile As System.Data.Linq.Binary
	
	Private _sort As System.Nullable(Of Integer)
	
	Private _Notes As String
	
	Private _DateModified As System.Nullable(Of Date)
	
	Private _UniqueRefLocal As System.Nullable(Of System.Guid)
	
	Private _IsActive As Boolean
	
	Private _ClientFileNameGUID As String
	#End Region
	
	''' <summary>
	''' Parameterless constructor used when query results are turned into BPAM_FarmMap objects.
	''' </summary>
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' Identity key assigned by the database. It stays 0 on a new object until SubmitChanges
	''' inserts the row and AutoSync.OnInsert copies the generated value back.
	''' </summary>
	<Column(Storage:="_CentralFarmMapsID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property CentralFarmMapsID() As Integer
		Get
			Return Me._CentralFarmMapsID
		End Get
		Set
			If ((Me._CentralFarmMapsID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._CentralFarmMapsID = value
				Me.SendPropertyChanged("CentralFarmMapsID")
			End If
		End Set
	End Property
	
	''' <summary>
	''' NOT NULL Integer column, so a UserID that is never set is inserted as 0.
	''' </summary>
	<Column(Storage:="_UserID", DbType:="Int NOT NULL")>  _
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
	
	<Column(Storage:="_ClientFileName", DbType:="VarChar(100)")>  _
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
	
	''' <summary>
	''' Caller-supplied value, separate from the generated CentralFarmMapsID and not part of the
	''' key.
	''' </summary>
	<Column(Storage:="_ID", DbType:="Int NOT NULL")>  _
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
	
	''' <summary>
	''' Nullable, so the row may exist without a FarmID. Nothing and 0 are treated as different
	''' values by the equality check.
	''' </summary>
	<Column(Storage:="_FarmID", DbType:="Int")>  _
	Public Property FarmID() As System.Nullable(Of Integer)
		Get
			Return Me._FarmID
		End Get
		Set
			If (Me._FarmID.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._FarmID = value
				Me.SendPropertyChanged("FarmID")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Nvarchar(150) limit is enforced only by the database on submit. The comparison is ordinal,
	''' so a change in letter case alone raises events.
	''' </summary>
	<Column(Storage:="_MapName", DbType:="NVarChar(150)")>  _
	Public Property MapName() As String
		Get
			Return Me._MapName
		End Get
		Set
			If (String.Equals(Me._MapName, value) = false) Then
				Me.SendPropertyChanging
				Me._MapName = value
				Me.SendPropertyChanged("MapName")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Binary image column left out of the concurrency check. Binary.Equals compares contents, so
	''' replacing the map with identical bytes is not recorded as an edit.
	''' </summary>
	<Column(Storage:="_MapFile", DbType:="Image", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property MapFile() As System.Data.Linq.Binary
		Get
			Return Me._MapFile
		End Get
		Set
			If (Object.Equals(Me._MapFile, value) = false) Then
				Me.SendPropertyChanging
				Me._MapFile = value
				Me.SendPropertyChanged("MapFile")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Nullable Integer with the same equality rule as FarmID.
	''' </summary>
	<Column(Storage:="_sort", DbType:="Int")>  _
	Public Property sort() As System.Nullable(Of Integer)
		Get
			Return Me._sort
		End Get
		Set
			If (Me._sort.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._sort = value
				Me.SendPropertyChanged("sort")
			End If
		End Set
	End Property
	
	''' <summary>
	''' NText column, excluded from the concurrency WHERE clause for the same reason as Notes in
	''' BPAM_ChemMix.
	''' </summary>
	<Column(Storage:="_Notes", DbType:="NText", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Notes() As String
		Get
			Return Me._Notes
		End Get
		Set
			If (String.Equals(Me._Notes, value) = false) Then
				Me.SendPropertyChanging
				Me._Notes = value
				Me.SendPropertyChanged("Notes")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Set like any other column: the class never updates it itself, so it changes only when the
	''' caller assigns it.
	''' </summary>
	<Column(Storage:="_DateModified", DbType:="DateTime")>  _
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
	
	<Column(Storage:="_UniqueRefLocal", DbType:="UniqueIdentifier")>  _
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
	
	''' <summary>
	''' NOT NULL Bit that defaults to False on a new object.
	''' </summary>
	<Column(Storage:="_IsActive", DbType:="Bit NOT NULL")>  _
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
	
	<Column(Storage:="_ClientFileNameGUID", DbType:="VarChar(100)")>  _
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
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	''' <summary>
	''' Shared by every BPAM_FarmMap instance. The empty property name means handlers cannot tell
	''' which property is about to change.
	''' </summary>
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	''' <summary>
	''' Must run before the field is written, as the setters do. Calling it afterwards would let the
	''' tracker capture the already-changed value as the original.
	''' </summary>
	Protected Overridable Sub SendPropertyChanging()
		If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
					= true) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	''' <summary>
	''' Called after the field is written, with a new argument object carrying the property name for
	''' bound controls or other listeners.
	''' </summary>
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
					= true) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub
End Class
