Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions



<Table(Name:="dbo.FPD_Blend")>  _
Public Class FPD_Blend
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _CentralFPDBlendID As Integer
	
	Private _FPDBlendID As Integer
	
	Private _UserID As Integer
	
	Private _EnterpriseID As Integer
	
	Private _BlendCode As String
	
	Private _BlendName As String
	
	Private _FPDStatusID As String
	
	Private _BlendWarning As String
	
	Private _UpdateVer As System.Data.Linq.Binary
	
	Private _Base_FPDBlendID As System.Nullable(Of Integer)
	
	Private _FPDSupplierID As System.Nullable(Of Integer)
	
	Private _LastUpdatedDate As System.Nullable(Of Date)
	
	Private _Cost As System.Nullable(Of Decimal)
	
	Private _CostUnit As String
	
	Private _IsActive As Boolean
	
	Private _SearchKey As String
	
	Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Public Sub New()
		MyBase.New
	End Sub
	
	<Column(Storage:="_CentralFPDBlendID", AutoSync:=AutoSync.Always, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property CentralFPDBlendID() As Integer
		Get
			Return Me._CentralFPDBlendID
		End Get
		Set
			If ((Me._CentralFPDBlendID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._CentralFPDBlendID = value
				Me.SendPropertyChanged("CentralFPDBlendID")
			End If
		End Set
	End Property
	
	<Column(Storage:="_FPDBlendID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property FPDBlendID() As Integer
		Get
			Return Me._FPDBlendID
		End Get
		Set
			If ((Me._FPDBlendID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._FPDBlendID = value
				Me.SendPropertyChanged("FPDBlendID")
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
	
	<Column(Storage:="_EnterpriseID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property EnterpriseID() As Integer
		Get
			Return Me._EnterpriseID
		End Get
		Set
			If ((Me._EnterpriseID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._EnterpriseID = value
				Me.SendPropertyChanged("EnterpriseID")
			End If
		End Set
	End Property
	
	<Column(Storage:="_BlendCode", DbType:="VarChar(10) NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property BlendCode() As String
		Get
			Return Me._BlendCode
		End Get
		Set
			If (String.Equals(Me._BlendCode, value) = false) Then
				Me.SendPropertyChanging
				Me._BlendCode = value
				Me.SendPropertyChanged("BlendCode")
			End If
		End Set
	End Property
	
	<Column(Storage:="_BlendName", DbType:="VarChar(50) NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property BlendName() As String
		Get
			Return Me._BlendName
		End Get
		Set
			If (String.Equals(Me._BlendName, value) = false) Then
				Me.SendPropertyChanging
				Me._BlendName = value
				Me.SendPropertyChanged("BlendName")
			End If
		End Set
	End Property
	
	<Column(Storage:="_FPDStatusID", DbType:="VarChar(5) NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property FPDStatusID() As String
		Get
			Return Me._FPDStatusID
		End Get
		Set
			If (String.Equals(Me._FPDStatusID, value) = false) Then
				Me.SendPropertyChanging
				Me._FPDStatusID = value
				Me.SendPropertyChanged("FPDStatusID")
			End If
		End Set
	End Property
	
	<Column(Storage:="_BlendWarning", DbType:="VarChar(8000)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property BlendWarning() As String
		Get
			Return Me._BlendWarning
		End Get
		Set
			If (String.Equals(Me._BlendWarning, value) = false) Then
				Me.SendPropertyChanging
				Me._BlendWarning = value
				Me.SendPropertyChanged("BlendWarning")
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
				Me.SendPropertyChanging
				Me._UpdateVer = value
				Me.SendPropertyChanged("UpdateVer")
			End If
		End Set
	End Property
	
	<Column(Storage:="_Base_FPDBlendID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Base_FPDBlendID() As System.Nullable(Of Integer)
		Get
			Return Me._Base_FPDBlendID
		End Get
		Set
			If (Me._Base_FPDBlendID.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Base_FPDBlendID = value
				Me.SendPropertyChanged("Base_FPDBlendID")
			End If
		End Set
	End Property
	
	<Column(Storage:="_FPDSupplierID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property FPDSupplierID() As System.Nullable(Of Integer)
		Get
			Return Me._FPDSupplierID
		End Get
		Set
			If (Me._FPDSupplierID.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._FPDSupplierID = value
				Me.SendPropertyChanged("FPDSupplierID")
			End If
		End Set
	End Property
	
	<Column(Storage:="_LastUpdatedDate", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property LastUpdatedDate() As System.Nullable(Of Date)
		Get
			Return Me._LastUpdatedDate
		End Get
		Set
			If (Me._LastUpdatedDate.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._LastUpdatedDate = value
				Me.SendPropertyChanged("LastUpdatedDate")
			End If
		End Set
	End Property
	
	<Column(Storage:="_Cost", DbType:="Decimal(18,2)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Cost() As System.Nullable(Of Decimal)
		Get
			Return Me._Cost
		End Get
		Set
			If (Me._Cost.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Cost = value
				Me.SendPropertyChanged("Cost")
			End If
		End Set
	End Property
	
	<Column(Storage:="_CostUnit", DbType:="VarChar(20)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property CostUnit() As String
		Get
			Return Me._CostUnit
		End Get
		Set
			If (String.Equals(Me._CostUnit, value) = false) Then
				Me.SendPropertyChanging
				Me._CostUnit = value
				Me.SendPropertyChanged("CostUnit")
			End If
		End Set
	End Property
	
	<Column(Storage:="_IsActive", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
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
	
	<Column(Storage:="_SearchKey", DbType:="VarChar(250) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SearchKey() As String
		Get
			Return Me._SearchKey
		End Get
		Set
			If (String.Equals(Me._SearchKey, value) = false) Then
				Me.SendPropertyChanging
				Me._SearchKey = value
				Me.SendPropertyChanged("SearchKey")
			End If
		End Set
	End Property
	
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

<Table(Name:="dbo.LabTestGroup")>  _
Public Class LabTestGroup
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _CentralLabTestGroupID As Integer
	
	Private _LabTestGroupID As Integer
	
	Private _UserID As Integer
	
	Private _ReportRef As String
	
	Private _SampleMonth As Integer
	
	Private _UniqueRefLocal As System.Guid
	
	Private _DateCreated As Date
	
	Private _DateModified As Date
	
	Private _UpdateVer As System.Data.Linq.Binary
	
	Private _SearchKey As String
	
	Private _IsActive As Boolean
	
	Private _LabTests As System.Data.Linq.EntitySet(Of LabTest)
	
	Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Public Sub New()
		MyBase.New
		Me._LabTests = New EntitySet(Of LabTest)(AddressOf Me.attach_LabTests, AddressOf Me.detach_LabTests)
	End Sub
	
	<Column(Storage:="_CentralLabTestGroupID", AutoSync:=AutoSync.Always, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property CentralLabTestGroupID() As Integer
		Get
			Return Me._CentralLabTestGroupID
		End Get
		Set
			If ((Me._CentralLabTestGroupID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._CentralLabTestGroupID = value
				Me.SendPropertyChanged("CentralLabTestGroupID")
			End If
		End Set
	End Property
	
	<Column(Storage:="_LabTestGroupID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property LabTestGroupID() As Integer
		Get
			Return Me._LabTestGroupID
		End Get
		Set
			If ((Me._LabTestGroupID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._LabTestGroupID = value
				Me.SendPropertyChanged("LabTestGroupID")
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
	
	<Column(Storage:="_ReportRef", DbType:="VarChar(40) NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property ReportRef() As String
		Get
			Return Me._ReportRef
		End Get
		Set
			If (String.Equals(Me._ReportRef, value) = false) Then
				Me.SendPropertyChanging
				Me._ReportRef = value
				Me.SendPropertyChanged("ReportRef")
			End If
		End Set
	End Property
	
	<Column(Storage:="_SampleMonth", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SampleMonth() As Integer
		Get
			Return Me._SampleMonth
		End Get
		Set
			If ((Me._SampleMonth = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._SampleMonth = value
				Me.SendPropertyChanged("SampleMonth")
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
				Me.SendPropertyChanging
				Me._UniqueRefLocal = value
				Me.SendPropertyChanged("UniqueRefLocal")
			End If
		End Set
	End Property
	
	<Column(Storage:="_DateCreated", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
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
	
	<Column(Storage:="_DateModified", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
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
	
	<Column(Storage:="_UpdateVer", AutoSync:=AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=false, IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)>  _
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
	
	<Column(Storage:="_SearchKey", DbType:="VarChar(250) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SearchKey() As String
		Get
			Return Me._SearchKey
		End Get
		Set
			If (String.Equals(Me._SearchKey, value) = false) Then
				Me.SendPropertyChanging
				Me._SearchKey = value
				Me.SendPropertyChanged("SearchKey")
			End If
		End Set
	End Property
	
	<Column(Storage:="_IsActive", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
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
	
	<Association(Name:="LabTestGroup_LabTest", Storage:="_LabTests", ThisKey:="LabTestGroupID,UserID", OtherKey:="LabTestGroupID,UserID")>  _
	Public Property LabTests() As EntitySet(Of LabTest)
		Get
			Return Me._LabTests
		End Get
		Set
			Me._LabTests.Assign(value)
		End Set
	End Property
	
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
	
	Private Sub attach_LabTests(ByVal entity As LabTest)
		Me.SendPropertyChanging
		entity.LabTestGroup = Me
	End Sub
	
	Private Sub detach_LabTests(ByVal entity As LabTest)
		Me.SendPropertyChanging
		entity.LabTestGroup = Nothing
	End Sub
End Class
