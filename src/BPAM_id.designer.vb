Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.BPAM_id")> _
Partial Public Class BPAM_id
	Inherits System.Object
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _CentralidID As Integer
	
	Private _UserID As Integer
	
	Private _ClientFileName As String
	
	Private _ID As Integer
	
	Private _identity As String
	
	Private _StartMon As System.Nullable(Of Integer)
	
	Private _Name As String
	
	Private _Surname As String
	
	Private _BusName As String
	
	Private _Address1 As String
	
	Private _Town As String
	
	Private _PostCode As String
	
	Private _State As String
	
	Private _Phone As String
	
	Private _Phone2 As String
	
	Private _Fax As String
	
	Private _Mobile As String
	
	Private _email As String
	
	Private _deprec As System.Nullable(Of Double)
	
	Private _capital As System.Nullable(Of Double)
	
	Private _months As System.Nullable(Of Integer)
	
	Private _Irrigation As System.Nullable(Of Boolean)
	
	Private _FileVersion As String
	
	Private _sFarm As System.Nullable(Of Boolean)
	
	Private _bgProj As System.Nullable(Of Integer)
	
	Private _PadLayFmt As String
	
	Private _ArabLayFmt As String
	
	Private _FarmIDNum As String
	
	Private _ABN As String
	
	Private _DateModified As System.Nullable(Of Date)
	
	Private _UniqueRefLocal As System.Nullable(Of System.Guid)
	
	Private _IsActive As Boolean
	
	#Region "Extensibility Method Definitions"
	Partial Private Sub OnLoaded()
	End Sub
	Partial Private Sub OnValidate(action As System.Data.Linq.ChangeAction)
	End Sub
	Partial Private Sub OnCreated()
	End Sub
	Partial Private Sub OnCentralidIDChanging(value As Integer)
	End Sub
	Partial Private Sub OnCentralidIDChanged()
	End Sub
	Partial Private Sub OnUserIDChanging(value As Integer)
	End Sub
	Partial Private Sub OnUserIDChanged()
	End Sub
	Partial Private Sub OnClientFileNameChanging(value As String)
	End Sub
	Partial Private Sub OnClientFileNameChanged()
	End Sub
	Partial Private Sub OnIDChanging(value As Integer)
	End Sub
	Partial Private Sub OnIDChanged()
	End Sub
	Partial Private Sub OnidentityChanging(value As String)
	End Sub
	Partial Private Sub OnidentityChanged()
	End Sub
	Partial Private Sub OnStartMonChanging(value As System.Nullable(Of Integer))
	End Sub
	Partial Private Sub OnStartMonChanged()
	End Sub
	Partial Private Sub OnNameChanging(value As String)
	End Sub
	Partial Private Sub OnNameChanged()
	End Sub
	Partial Private Sub OnSurnameChanging(value As String)
	End Sub
	Partial Private Sub OnSurnameChanged()
	End Sub
	Partial Private Sub OnBusNameChanging(value As String)
	End Sub
	Partial Private Sub OnBusNameChanged()
	End Sub
	Partial Private Sub OnAddress1Changing(value As String)
	End Sub
	Partial Private Sub OnAddress1Changed()
	End Sub
	Partial Private Sub OnTownChanging(value As String)
	End Sub
	Partial Private Sub OnTownChanged()
	End Sub
	Partial Private Sub OnPostCodeChanging(value As String)
	End Sub
	Partial Private Sub OnPostCodeChanged()
	End Sub
	Partial Private Sub OnStateChanging(value As String)
	End Sub
	Partial Private Sub OnStateChanged()
	End Sub
	Partial Private Sub OnPhoneChanging(value As String)
	End Sub
	Partial Private Sub OnPhoneChanged()
	End Sub
	Partial Private Sub OnPhone2Changing(value As String)
	End Sub
	Partial Private Sub OnPhone2Changed()
	End Sub
	Partial Private Sub OnFaxChanging(value As String)
	End Sub
	Partial Private Sub OnFaxChanged()
	End Sub
	Partial Private Sub OnMobileChanging(value As String)
	End Sub
	Partial Private Sub OnMobileChanged()
	End Sub
	Partial Private Sub OnemailChanging(value As String)
	End Sub
	Partial Private Sub OnemailChanged()
	End Sub
	Partial Private Sub OndeprecChanging(value As System.Nullable(Of Double))
	End Sub
	Partial Private Sub OndeprecChanged()
	End Sub
	Partial Private Sub OncapitalChanging(value As System.Nullable(Of Double))
	End Sub
	Partial Private Sub OncapitalChanged()
	End Sub
	Partial Private Sub OnmonthsChanging(value As System.Nullable(Of Integer))
	End Sub
	Partial Private Sub OnmonthsChanged()
	End Sub
	Partial Private Sub OnIrrigationChanging(value As System.Nullable(Of Boolean))
	End Sub
	Partial Private Sub OnIrrigationChanged()
	End Sub
	Partial Private Sub OnFileVersionChanging(value As String)
	End Sub
	Partial Private Sub OnFileVersionChanged()
	End Sub
	Partial Private Sub OnsFarmChanging(value As System.Nullable(Of Boolean))
	End Sub
	Partial Private Sub OnsFarmChanged()
	End Sub
	Partial Private Sub OnbgProjChanging(value As System.Nullable(Of Integer))
	End Sub
	Partial Private Sub OnbgProjChanged()
	End Sub
	Partial Private Sub OnPadLayFmtChanging(value As String)
	End Sub
	Partial Private Sub OnPadLayFmtChanged()
	End Sub
	Partial Private Sub OnArabLayFmtChanging(value As String)
	End Sub
	Partial Private Sub OnArabLayFmtChanged()
	End Sub
	Partial Private Sub OnFarmIDNumChanging(value As String)
	End Sub
	Partial Private Sub OnFarmIDNumChanged()
	End Sub
	Partial Private Sub OnABNChanging(value As String)
	End Sub
	Partial Private Sub OnABNChanged()
	End Sub
	Partial Private Sub OnDateModifiedChanging(value As System.Nullable(Of Date))
	End Sub
	Partial Private Sub OnDateModifiedChanged()
	End Sub
	Partial Private Sub OnUniqueRefLocalChanging(value As System.Nullable(Of System.Guid))
	End Sub
	Partial Private Sub OnUniqueRefLocalChanged()
	End Sub
	Partial Private Sub OnIsActiveChanging(value As Boolean)
	End Sub
	Partial Private Sub OnIsActiveChanged()
	End Sub
	#End Region
	
	Public Sub New()
		MyBase.New
		OnCreated
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralidID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property CentralidID() As Integer
		Get
			Return Me._CentralidID
		End Get
		Set
			If ((Me._CentralidID = value)  _
						= false) Then
				Me.OnCentralidIDChanging(value)
				Me.SendPropertyChanging
				Me._CentralidID = value
				Me.SendPropertyChanged("CentralidID")
				Me.OnCentralidIDChanged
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
				Me.OnUserIDChanging(value)
				Me.SendPropertyChanging
				Me._UserID = value
				Me.SendPropertyChanged("UserID")
				Me.OnUserIDChanged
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
				Me.OnClientFileNameChanging(value)
				Me.SendPropertyChanging
				Me._ClientFileName = value
				Me.SendPropertyChanged("ClientFileName")
				Me.OnClientFileNameChanged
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
				Me.OnIDChanging(value)
				Me.SendPropertyChanging
				Me._ID = value
				Me.SendPropertyChanged("ID")
				Me.OnIDChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="[identity]", Storage:="_identity", DbType:="NVarChar(50)")>  _
	Public Property identity() As String
		Get
			Return Me._identity
		End Get
		Set
			If (String.Equals(Me._identity, value) = false) Then
				Me.OnidentityChanging(value)
				Me.SendPropertyChanging
				Me._identity = value
				Me.SendPropertyChanged("identity")
				Me.OnidentityChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_StartMon", DbType:="Int")>  _
	Public Property StartMon() As System.Nullable(Of Integer)
		Get
			Return Me._StartMon
		End Get
		Set
			If (Me._StartMon.Equals(value) = false) Then
				Me.OnStartMonChanging(value)
				Me.SendPropertyChanging
				Me._StartMon = value
				Me.SendPropertyChanged("StartMon")
				Me.OnStartMonChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Name", DbType:="NVarChar(80)")>  _
	Public Property Name() As String
		Get
			Return Me._Name
		End Get
		Set
			If (String.Equals(Me._Name, value) = false) Then
				Me.OnNameChanging(value)
				Me.SendPropertyChanging
				Me._Name = value
				Me.SendPropertyChanged("Name")
				Me.OnNameChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Surname", DbType:="NVarChar(80)")>  _
	Public Property Surname() As String
		Get
			Return Me._Surname
		End Get
		Set
			If (String.Equals(Me._Surname, value) = false) Then
				Me.OnSurnameChanging(value)
				Me.SendPropertyChanging
				Me._Surname = value
				Me.SendPropertyChanged("Surname")
				Me.OnSurnameChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BusName", DbType:="NVarChar(150)")>  _
	Public Property BusName() As String
		Get
			Return Me._BusName
		End Get
		Set
			If (String.Equals(Me._BusName, value) = false) Then
				Me.OnBusNameChanging(value)
				Me.SendPropertyChanging
				Me._BusName = value
				Me.SendPropertyChanged("BusName")
				Me.OnBusNameChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Address1", DbType:="NVarChar(200)")>  _
	Public Property Address1() As String
		Get
			Return Me._Address1
		End Get
		Set
			If (String.Equals(Me._Address1, value) = false) Then
				Me.OnAddress1Changing(value)
				Me.SendPropertyChanging
				Me._Address1 = value
				Me.SendPropertyChanged("Address1")
				Me.OnAddress1Changed
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Town", DbType:="NVarChar(50)")>  _
	Public Property Town() As String
		Get
			Return Me._Town
		End Get
		Set
			If (String.Equals(Me._Town, value) = false) Then
				Me.OnTownChanging(value)
				Me.SendPropertyChanging
				Me._Town = value
				Me.SendPropertyChanged("Town")
				Me.OnTownChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PostCode", DbType:="NVarChar(20)")>  _
	Public Property PostCode() As String
		Get
			Return Me._PostCode
		End Get
		Set
			If (String.Equals(Me._PostCode, value) = false) Then
				Me.OnPostCodeChanging(value)
				Me.SendPropertyChanging
				Me._PostCode = value
				Me.SendPropertyChanged("PostCode")
				Me.OnPostCodeChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_State", DbType:="NVarChar(50)")>  _
	Public Property State() As String
		Get
			Return Me._State
		End Get
		Set
			If (String.Equals(Me._State, value) = false) Then
				Me.OnStateChanging(value)
				Me.SendPropertyChanging
				Me._State = value
				Me.SendPropertyChanged("State")
				Me.OnStateChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Phone", DbType:="NVarChar(50)")>  _
	Public Property Phone() As String
		Get
			Return Me._Phone
		End Get
		Set
			If (String.Equals(Me._Phone, value) = false) Then
				Me.OnPhoneChanging(value)
				Me.SendPropertyChanging
				Me._Phone = value
				Me.SendPropertyChanged("Phone")
				Me.OnPhoneChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Phone2", DbType:="NVarChar(50)")>  _
	Public Property Phone2() As String
		Get
			Return Me._Phone2
		End Get
		Set
			If (String.Equals(Me._Phone2, value) = false) Then
				Me.OnPhone2Changing(value)
				Me.SendPropertyChanging
				Me._Phone2 = value
				Me.SendPropertyChanged("Phone2")
				Me.OnPhone2Changed
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Fax", DbType:="NVarChar(50)")>  _
	Public Property Fax() As String
		Get
			Return Me._Fax
		End Get
		Set
			If (String.Equals(Me._Fax, value) = false) Then
				Me.OnFaxChanging(value)
				Me.SendPropertyChanging
				Me._Fax = value
				Me.SendPropertyChanged("Fax")
				Me.OnFaxChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Mobile", DbType:="NVarChar(50)")>  _
	Public Property Mobile() As String
		Get
			Return Me._Mobile
		End Get
		Set
			If (String.Equals(Me._Mobile, value) = false) Then
				Me.OnMobileChanging(value)
				Me.SendPropertyChanging
				Me._Mobile = value
				Me.SendPropertyChanged("Mobile")
				Me.OnMobileChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_email", DbType:="NVarChar(150)")>  _
	Public Property email() As String
		Get
			Return Me._email
		End Get
		Set
			If (String.Equals(Me._email, value) = false) Then
				Me.OnemailChanging(value)
				Me.SendPropertyChanging
				Me._email = value
				Me.SendPropertyChanged("email")
				Me.OnemailChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_deprec", DbType:="Float")>  _
	Public Property deprec() As System.Nullable(Of Double)
		Get
			Return Me._deprec
		End Get
		Set
			If (Me._deprec.Equals(value) = false) Then
				Me.OndeprecChanging(value)
				Me.SendPropertyChanging
				Me._deprec = value
				Me.SendPropertyChanged("deprec")
				Me.OndeprecChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_capital", DbType:="Float")>  _
	Public Property capital() As System.Nullable(Of Double)
		Get
			Return Me._capital
		End Get
		Set
			If (Me._capital.Equals(value) = false) Then
				Me.OncapitalChanging(value)
				Me.SendPropertyChanging
				Me._capital = value
				Me.SendPropertyChanged("capital")
				Me.OncapitalChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_months", DbType:="Int")>  _
	Public Property months() As System.Nullable(Of Integer)
		Get
			Return Me._months
		End Get
		Set
			If (Me._months.Equals(value) = false) Then
				Me.OnmonthsChanging(value)
				Me.SendPropertyChanging
				Me._months = value
				Me.SendPropertyChanged("months")
				Me.OnmonthsChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Irrigation", DbType:="Bit")>  _
	Public Property Irrigation() As System.Nullable(Of Boolean)
		Get
			Return Me._Irrigation
		End Get
		Set
			If (Me._Irrigation.Equals(value) = false) Then
				Me.OnIrrigationChanging(value)
				Me.SendPropertyChanging
				Me._Irrigation = value
				Me.SendPropertyChanged("Irrigation")
				Me.OnIrrigationChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FileVersion", DbType:="NVarChar(20)")>  _
	Public Property FileVersion() As String
		Get
			Return Me._FileVersion
		End Get
		Set
			If (String.Equals(Me._FileVersion, value) = false) Then
				Me.OnFileVersionChanging(value)
				Me.SendPropertyChanging
				Me._FileVersion = value
				Me.SendPropertyChanged("FileVersion")
				Me.OnFileVersionChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_sFarm", DbType:="Bit")>  _
	Public Property sFarm() As System.Nullable(Of Boolean)
		Get
			Return Me._sFarm
		End Get
		Set
			If (Me._sFarm.Equals(value) = false) Then
				Me.OnsFarmChanging(value)
				Me.SendPropertyChanging
				Me._sFarm = value
				Me.SendPropertyChanged("sFarm")
				Me.OnsFarmChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_bgProj", DbType:="Int")>  _
	Public Property bgProj() As System.Nullable(Of Integer)
		Get
			Return Me._bgProj
		End Get
		Set
			If (Me._bgProj.Equals(value) = false) Then
				Me.OnbgProjChanging(value)
				Me.SendPropertyChanging
				Me._bgProj = value
				Me.SendPropertyChanged("bgProj")
				Me.OnbgProjChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PadLayFmt", DbType:="NText", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property PadLayFmt() As String
		Get
			Return Me._PadLayFmt
		End Get
		Set
			If (String.Equals(Me._PadLayFmt, value) = false) Then
				Me.OnPadLayFmtChanging(value)
				Me.SendPropertyChanging
				Me._PadLayFmt = value
				Me.SendPropertyChanged("PadLayFmt")
				Me.OnPadLayFmtChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ArabLayFmt", DbType:="NText", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property ArabLayFmt() As String
		Get
			Return Me._ArabLayFmt
		End Get
		Set
			If (String.Equals(Me._ArabLayFmt, value) = false) Then
				Me.OnArabLayFmtChanging(value)
				Me.SendPropertyChanging
				Me._ArabLayFmt = value
				Me.SendPropertyChanged("ArabLayFmt")
				Me.OnArabLayFmtChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FarmIDNum", DbType:="NVarChar(100)")>  _
	Public Property FarmIDNum() As String
		Get
			Return Me._FarmIDNum
		End Get
		Set
			If (String.Equals(Me._FarmIDNum, value) = false) Then
				Me.OnFarmIDNumChanging(value)
				Me.SendPropertyChanging
				Me._FarmIDNum = value
				Me.SendPropertyChanged("FarmIDNum")
				Me.OnFarmIDNumChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ABN", DbType:="NVarChar(50)")>  _
	Public Property ABN() As String
		Get
			Return Me._ABN
		End Get
		Set
			If (String.Equals(Me._ABN, value) = false) Then
				Me.OnABNChanging(value)
				Me.SendPropertyChanging
				Me._ABN = value
				Me.SendPropertyChanged("ABN")
				Me.OnABNChanged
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
				Me.OnDateModifiedChanging(value)
				Me.SendPropertyChanging
				Me._DateModified = value
				Me.SendPropertyChanged("DateModified")
				Me.OnDateModifiedChanged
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
				Me.OnUniqueRefLocalChanging(value)
				Me.SendPropertyChanging
				Me._UniqueRefLocal = value
				Me.SendPropertyChanged("UniqueRefLocal")
				Me.OnUniqueRefLocalChanged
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
				Me.OnIsActiveChanging(value)
				Me.SendPropertyChanging
				Me._IsActive = value
				Me.SendPropertyChanged("IsActive")
				Me.OnIsActiveChanged
			End If
		End Set
	End Property
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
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
End Class

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.BPAM_Farms")> _
Partial Public Class BPAM_Farm
	Inherits System.Object
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _CentralFarmsID As Integer
	
	Private _UserID As Integer
	
	Private _ClientFileName As String
	
	Private _farmID As Integer
	
	Private _farmname As String
	
	Private _Area As System.Nullable(Of Double)
	
	Private _fExclude As System.Nullable(Of Boolean)
	
	Private _Rainfall As System.Nullable(Of Double)
	
	Private _LocalID As String
	
	Private _fSort As System.Nullable(Of Integer)
	
	Private _fNotes As String
	
	Private _DateModified As System.Nullable(Of Date)
	
	Private _UniqueRefLocal As System.Nullable(Of System.Guid)
	
	Private _IsActive As Boolean
	
	Private _ClientFileNameGUID As String
	
	#Region "Extensibility Method Definitions"
	Partial Private Sub OnLoaded()
	End Sub
	Partial Private Sub OnValidate(action As System.Data.Linq.ChangeAction)
	End Sub
	Partial Private Sub OnCreated()
	End Sub
	Partial Private Sub OnCentralFarmsIDChanging(value As Integer)
	End Sub
	Partial Private Sub OnCentralFarmsIDChanged()
	End Sub
	Partial Private Sub OnUserIDChanging(value As Integer)
	End Sub
	Partial Private Sub OnUserIDChanged()
	End Sub
	Partial Private Sub OnClientFileNameChanging(value As String)
	End Sub
	Partial Private Sub OnClientFileNameChanged()
	End Sub
	Partial Private Sub OnfarmIDChanging(value As Integer)
	End Sub
	Partial Private Sub OnfarmIDChanged()
	End Sub
	Partial Private Sub OnfarmnameChanging(value As String)
	End Sub
	Partial Private Sub OnfarmnameChanged()
	End Sub
	Partial Private Sub OnAreaChanging(value As System.Nullable(Of Double))
	End Sub
	Partial Private Sub OnAreaChanged()
	End Sub
	Partial Private Sub OnfExcludeChanging(value As System.Nullable(Of Boolean))
	End Sub
	Partial Private Sub OnfExcludeChanged()
	End Sub
	Partial Private Sub OnRainfallChanging(value As System.Nullable(Of Double))
	End Sub
	Partial Private Sub OnRainfallChanged()
	End Sub
	Partial Private Sub OnLocalIDChanging(value As String)
	End Sub
	Partial Private Sub OnLocalIDChanged()
	End Sub
	Partial Private Sub OnfSortChanging(value As System.Nullable(Of Integer))
	End Sub
	Partial Private Sub OnfSortChanged()
	End Sub
	Partial Private Sub OnfNotesChanging(value As String)
	End Sub
	Partial Private Sub OnfNotesChanged()
	End Sub
	Partial Private Sub OnDateModifiedChanging(value As System.Nullable(Of Date))
	End Sub
	Partial Private Sub OnDateModifiedChanged()
	End Sub
	Partial Private Sub OnUniqueRefLocalChanging(value As System.Nullable(Of System.Guid))
	End Sub
	Partial Private Sub OnUniqueRefLocalChanged()
	End Sub
	Partial Private Sub OnIsActiveChanging(value As Boolean)
	End Sub
	Partial Private Sub OnIsActiveChanged()
	End Sub
	Partial Private Sub OnClientFileNameGUIDChanging(value As String)
	End Sub
	Partial Private Sub OnClientFileNameGUIDChanged()
	End Sub
	#End Region
	
	Public Sub New()
		MyBase.New
		OnCreated
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralFarmsID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property CentralFarmsID() As Integer
		Get
			Return Me._CentralFarmsID
		End Get
		Set
			If ((Me._CentralFarmsID = value)  _
						= false) Then
				Me.OnCentralFarmsIDChanging(value)
				Me.SendPropertyChanging
				Me._CentralFarmsID = value
				Me.SendPropertyChanged("CentralFarmsID")
				Me.OnCentralFarmsIDChanged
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
				Me.OnUserIDChanging(value)
				Me.SendPropertyChanging
				Me._UserID = value
				Me.SendPropertyChanged("UserID")
				Me.OnUserIDChanged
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
				Me.OnClientFileNameChanging(value)
				Me.SendPropertyChanging
				Me._ClientFileName = value
				Me.SendPropertyChanged("ClientFileName")
				Me.OnClientFileNameChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_farmID", DbType:="Int NOT NULL")>  _
	Public Property farmID() As Integer
		Get
			Return Me._farmID
		End Get
		Set
			If ((Me._farmID = value)  _
						= false) Then
				Me.OnfarmIDChanging(value)
				Me.SendPropertyChanging
				Me._farmID = value
				Me.SendPropertyChanged("farmID")
				Me.OnfarmIDChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_farmname", DbType:="NVarChar(100)")>  _
	Public Property farmname() As String
		Get
			Return Me._farmname
		End Get
		Set
			If (String.Equals(Me._farmname, value) = false) Then
				Me.OnfarmnameChanging(value)
				Me.SendPropertyChanging
				Me._farmname = value
				Me.SendPropertyChanged("farmname")
				Me.OnfarmnameChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Area", DbType:="Float")>  _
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_fExclude", DbType:="Bit")>  _
	Public Property fExclude() As System.Nullable(Of Boolean)
		Get
			Return Me._fExclude
		End Get
		Set
			If (Me._fExclude.Equals(value) = false) Then
				Me.OnfExcludeChanging(value)
				Me.SendPropertyChanging
				Me._fExclude = value
				Me.SendPropertyChanged("fExclude")
				Me.OnfExcludeChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Rainfall", DbType:="Float")>  _
	Public Property Rainfall() As System.Nullable(Of Double)
		Get
			Return Me._Rainfall
		End Get
		Set
			If (Me._Rainfall.Equals(value) = false) Then
				Me.OnRainfallChanging(value)
				Me.SendPropertyChanging
				Me._Rainfall = value
				Me.SendPropertyChanged("Rainfall")
				Me.OnRainfallChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LocalID", DbType:="NVarChar(100)")>  _
	Public Property LocalID() As String
		Get
			Return Me._LocalID
		End Get
		Set
			If (String.Equals(Me._LocalID, value) = false) Then
				Me.OnLocalIDChanging(value)
				Me.SendPropertyChanging
				Me._LocalID = value
				Me.SendPropertyChanged("LocalID")
				Me.OnLocalIDChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_fSort", DbType:="Int")>  _
	Public Property fSort() As System.Nullable(Of Integer)
		Get
			Return Me._fSort
		End Get
		Set
			If (Me._fSort.Equals(value) = false) Then
				Me.OnfSortChanging(value)
				Me.SendPropertyChanging
				Me._fSort = value
				Me.SendPropertyChanged("fSort")
				Me.OnfSortChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_fNotes", DbType:="NText", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property fNotes() As String
		Get
			Return Me._fNotes
		End Get
		Set
			If (String.Equals(Me._fNotes, value) = false) Then
				Me.OnfNotesChanging(value)
				Me.SendPropertyChanging
				Me._fNotes = value
				Me.SendPropertyChanged("fNotes")
				Me.OnfNotesChanged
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
				Me.OnDateModifiedChanging(value)
				Me.SendPropertyChanging
				Me._DateModified = value
				Me.SendPropertyChanged("DateModified")
				Me.OnDateModifiedChanged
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
				Me.OnUniqueRefLocalChanging(value)
				Me.SendPropertyChanging
				Me._UniqueRefLocal = value
				Me.SendPropertyChanged("UniqueRefLocal")
				Me.OnUniqueRefLocalChanged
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
				Me.OnIsActiveChanging(value)
				Me.SendPropertyChanging
				Me._IsActive = value
				Me.SendPropertyChanged("IsActive")
				Me.OnIsActiveChanged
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
				Me.OnClientFileNameGUIDChanging(value)
				Me.SendPropertyChanging
				Me._ClientFileNameGUID = value
				Me.SendPropertyChanged("ClientFileNameGUID")
				Me.OnClientFileNameGUIDChanged
			End If
		End Set
	End Property
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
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
End Class
