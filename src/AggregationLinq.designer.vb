Option Strict On
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.vw_TestType_Prices")>  _
Public Class vw_TestType_Price
	
	Private _TestTypeID As System.Nullable(Of Integer)
	
	Private _DateFrom As Date
	
	Private _DateTo As System.Nullable(Of Date)
	
	Private _Buy As Decimal
	
	Private _Price As Decimal
	
	Public Sub New()
		MyBase.New
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TestTypeID", DbType:="Int")>  _
	Public Property TestTypeID() As System.Nullable(Of Integer)
		Get
			Return Me._TestTypeID
		End Get
		Set
			If (Me._TestTypeID.Equals(value) = false) Then
				Me._TestTypeID = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateFrom", DbType:="DateTime NOT NULL")>  _
	Public Property DateFrom() As Date
		Get
			Return Me._DateFrom
		End Get
		Set
			If ((Me._DateFrom = value)  _
						= false) Then
				Me._DateFrom = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateTo", DbType:="DateTime")>  _
	Public Property DateTo() As System.Nullable(Of Date)
		Get
			Return Me._DateTo
		End Get
		Set
			If (Me._DateTo.Equals(value) = false) Then
				Me._DateTo = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Buy", DbType:="Decimal(18,2) NOT NULL")>  _
	Public Property Buy() As Decimal
		Get
			Return Me._Buy
		End Get
		Set
			If ((Me._Buy = value)  _
						= false) Then
				Me._Buy = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Price", DbType:="Decimal(18,2) NOT NULL")>  _
	Public Property Price() As Decimal
		Get
			Return Me._Price
		End Get
		Set
			If ((Me._Price = value)  _
						= false) Then
				Me._Price = value
			End If
		End Set
	End Property
End Class

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.vw_TestTypes")>  _
Public Class vw_TestType
	
	Private _TestTypeID As Integer
	
	Private _Code As String
	
	Private _Test As String
	
	Private _SampleTypeID As System.Nullable(Of Integer)
	
	Public Sub New()
		MyBase.New
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TestTypeID", AutoSync:=AutoSync.Always, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=true)>  _
	Public Property TestTypeID() As Integer
		Get
			Return Me._TestTypeID
		End Get
		Set
			If ((Me._TestTypeID = value)  _
						= false) Then
				Me._TestTypeID = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Code", DbType:="VarChar(10)")>  _
	Public Property Code() As String
		Get
			Return Me._Code
		End Get
		Set
			If (String.Equals(Me._Code, value) = false) Then
				Me._Code = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Test", DbType:="VarChar(50)")>  _
	Public Property Test() As String
		Get
			Return Me._Test
		End Get
		Set
			If (String.Equals(Me._Test, value) = false) Then
				Me._Test = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SampleTypeID", DbType:="Int")>  _
	Public Property SampleTypeID() As System.Nullable(Of Integer)
		Get
			Return Me._SampleTypeID
		End Get
		Set
			If (Me._SampleTypeID.Equals(value) = false) Then
				Me._SampleTypeID = value
			End If
		End Set
	End Property
End Class

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.vw_Users")>  _
Public Class vw_User
	
	Private _UserID As Integer
	
	Private _Surname As String
	
	Private _FirstName As String
	
	Private _BranchName As String
	
	Private _TradingName As String
	
	Private _TradingNameID As System.Nullable(Of Integer)
	
	Public Sub New()
		MyBase.New
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="Int NOT NULL")>  _
	Public Property UserID() As Integer
		Get
			Return Me._UserID
		End Get
		Set
			If ((Me._UserID = value)  _
						= false) Then
				Me._UserID = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Surname", DbType:="NVarChar(100)")>  _
	Public Property Surname() As String
		Get
			Return Me._Surname
		End Get
		Set
			If (String.Equals(Me._Surname, value) = false) Then
				Me._Surname = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FirstName", DbType:="NVarChar(100)")>  _
	Public Property FirstName() As String
		Get
			Return Me._FirstName
		End Get
		Set
			If (String.Equals(Me._FirstName, value) = false) Then
				Me._FirstName = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BranchName", DbType:="VarChar(100)")>  _
	Public Property BranchName() As String
		Get
			Return Me._BranchName
		End Get
		Set
			If (String.Equals(Me._BranchName, value) = false) Then
				Me._BranchName = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TradingName", DbType:="VarChar(100)")>  _
	Public Property TradingName() As String
		Get
			Return Me._TradingName
		End Get
		Set
			If (String.Equals(Me._TradingName, value) = false) Then
				Me._TradingName = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TradingNameID", DbType:="Int")>  _
	Public Property TradingNameID() As System.Nullable(Of Integer)
		Get
			Return Me._TradingNameID
		End Get
		Set
			If (Me._TradingNameID.Equals(value) = false) Then
				Me._TradingNameID = value
			End If
		End Set
	End Property
End Class

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.vw_LabTest_Summary_Year")>  _
Public Class vw_LabTest_Summary_Year
	
	Private _Code As String
	
	Private _AnalysisYear As System.Nullable(Of Integer)
	
	Private _Firstname As String
	
	Private _Surname As String
	
	Private _Price As Decimal
	
	Private _Buy As Decimal
	
	Private _Oz_State As String
	
	Private _Postcode As String
	
	Private _TradingName As String
	
	Private _BranchName As String
	
	Private _TradingNameID As System.Nullable(Of Integer)
	
	Private _UserID As Integer
	
	Public Sub New()
		MyBase.New
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Code", DbType:="VarChar(10)")>  _
	Public Property Code() As String
		Get
			Return Me._Code
		End Get
		Set
			If (String.Equals(Me._Code, value) = false) Then
				Me._Code = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AnalysisYear", DbType:="Int")>  _
	Public Property AnalysisYear() As System.Nullable(Of Integer)
		Get
			Return Me._AnalysisYear
		End Get
		Set
			If (Me._AnalysisYear.Equals(value) = false) Then
				Me._AnalysisYear = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Firstname", DbType:="NVarChar(100)")>  _
	Public Property Firstname() As String
		Get
			Return Me._Firstname
		End Get
		Set
			If (String.Equals(Me._Firstname, value) = false) Then
				Me._Firstname = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Surname", DbType:="NVarChar(100)")>  _
	Public Property Surname() As String
		Get
			Return Me._Surname
		End Get
		Set
			If (String.Equals(Me._Surname, value) = false) Then
				Me._Surname = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Price", DbType:="Decimal(18,2) NOT NULL")>  _
	Public Property Price() As Decimal
		Get
			Return Me._Price
		End Get
		Set
			If ((Me._Price = value)  _
						= false) Then
				Me._Price = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Buy", DbType:="Decimal(18,2) NOT NULL")>  _
	Public Property Buy() As Decimal
		Get
			Return Me._Buy
		End Get
		Set
			If ((Me._Buy = value)  _
						= false) Then
				Me._Buy = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Oz_State", DbType:="VarChar(20)")>  _
	Public Property Oz_State() As String
		Get
			Return Me._Oz_State
		End Get
		Set
			If (String.Equals(Me._Oz_State, value) = false) Then
				Me._Oz_State = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Postcode", DbType:="VarChar(20)")>  _
	Public Property Postcode() As String
		Get
			Return Me._Postcode
		End Get
		Set
			If (String.Equals(Me._Postcode, value) = false) Then
				Me._Postcode = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TradingName", DbType:="VarChar(100)")>  _
	Public Property TradingName() As String
		Get
			Return Me._TradingName
		End Get
		Set
			If (String.Equals(Me._TradingName, value) = false) Then
				Me._TradingName = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BranchName", DbType:="VarChar(100)")>  _
	Public Property BranchName() As String
		Get
			Return Me._BranchName
		End Get
		Set
			If (String.Equals(Me._BranchName, value) = false) Then
				Me._BranchName = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TradingNameID", DbType:="Int")>  _
	Public Property TradingNameID() As System.Nullable(Of Integer)
		Get
			Return Me._TradingNameID
		End Get
		Set
			If (Me._TradingNameID.Equals(value) = false) Then
				Me._TradingNameID = value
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
				Me._UserID = value
			End If
		End Set
	End Property
End Class

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.Reports")>  _
Public Class Reports
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _ReportID As Integer
	
	Private _Title As String
	
	Private _URL As String
	
	Private _Description As String
	
	Private _DateModified As System.Nullable(Of Date)
	
	Private _IsDefault As System.Nullable(Of Boolean)
	
	Private _ReportRestrictions As EntitySet(Of ReportRestriction)
	
	Private _ReportParameters As EntitySet(Of ReportParameter)
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Public Sub New()
		MyBase.New
		Me._ReportRestrictions = New EntitySet(Of ReportRestriction)(AddressOf Me.attach_ReportRestrictions, AddressOf Me.detach_ReportRestrictions)
		Me._ReportParameters = New EntitySet(Of ReportParameter)(AddressOf Me.attach_ReportParameters, AddressOf Me.detach_ReportParameters)
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ReportID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property ReportID() As Integer
		Get
			Return Me._ReportID
		End Get
		Set
			If ((Me._ReportID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._ReportID = value
				Me.SendPropertyChanged("ReportID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Title", DbType:="VarChar(100) NOT NULL", CanBeNull:=false)>  _
	Public Property Title() As String
		Get
			Return Me._Title
		End Get
		Set
			If (String.Equals(Me._Title, value) = false) Then
				Me.SendPropertyChanging
				Me._Title = value
				Me.SendPropertyChanged("Title")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_URL", DbType:="VarChar(500)")>  _
	Public Property URL() As String
		Get
			Return Me._URL
		End Get
		Set
			If (String.Equals(Me._URL, value) = false) Then
				Me.SendPropertyChanging
				Me._URL = value
				Me.SendPropertyChanged("URL")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Description", DbType:="VarChar(MAX)")>  _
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IsDefault", DbType:="Bit")>  _
	Public Property IsDefault() As System.Nullable(Of Boolean)
		Get
			Return Me._IsDefault
		End Get
		Set
			If (Me._IsDefault.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._IsDefault = value
				Me.SendPropertyChanged("IsDefault")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Reports_ReportRestriction", Storage:="_ReportRestrictions", ThisKey:="ReportID", OtherKey:="ReportID")>  _
	Public Property ReportRestrictions() As EntitySet(Of ReportRestriction)
		Get
			Return Me._ReportRestrictions
		End Get
		Set
			Me._ReportRestrictions.Assign(value)
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Reports_ReportParameter", Storage:="_ReportParameters", ThisKey:="ReportID", OtherKey:="ReportID")>  _
	Public Property ReportParameters() As EntitySet(Of ReportParameter)
		Get
			Return Me._ReportParameters
		End Get
		Set
			Me._ReportParameters.Assign(value)
		End Set
	End Property
	
	Protected Overridable Sub SendPropertyChanging()
		If ((Me.PropertyChangingEvent Is Nothing)  _
					= false) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		If ((Me.PropertyChangedEvent Is Nothing)  _
					= false) Then
			RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
		End If
	End Sub
	
	Private Sub attach_ReportRestrictions(ByVal entity As ReportRestriction)
		Me.SendPropertyChanging
		entity.Reports = Me
	End Sub
	
	Private Sub detach_ReportRestrictions(ByVal entity As ReportRestriction)
		Me.SendPropertyChanging
		entity.Reports = Nothing
	End Sub
	
	Private Sub attach_ReportParameters(ByVal entity As ReportParameter)
		Me.SendPropertyChanging
		entity.Reports = Me
	End Sub
	
	Private Sub detach_ReportParameters(ByVal entity As ReportParameter)
		Me.SendPropertyChanging
		entity.Reports = Nothing
	End Sub
End Class

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.ReportRestrictions")>  _
Public Class ReportRestriction
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _ReportRestrictionID As Integer
	
	Private _ReportID As Integer
	
	Private _UserRankID As Integer
	
	Private _DateModified As System.Nullable(Of Date)
	
	Private _Reports As EntityRef(Of Reports)
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Public Sub New()
		MyBase.New
		Me._Reports = CType(Nothing, EntityRef(Of Reports))
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ReportRestrictionID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property ReportRestrictionID() As Integer
		Get
			Return Me._ReportRestrictionID
		End Get
		Set
			If ((Me._ReportRestrictionID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._ReportRestrictionID = value
				Me.SendPropertyChanged("ReportRestrictionID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ReportID", DbType:="Int NOT NULL")>  _
	Public Property ReportID() As Integer
		Get
			Return Me._ReportID
		End Get
		Set
			If ((Me._ReportID = value)  _
						= false) Then
				If Me._Reports.HasLoadedOrAssignedValue Then
					Throw New Global.System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
				End If
				Me.SendPropertyChanging
				Me._ReportID = value
				Me.SendPropertyChanged("ReportID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserRankID", DbType:="Int NOT NULL")>  _
	Public Property UserRankID() As Integer
		Get
			Return Me._UserRankID
		End Get
		Set
			If ((Me._UserRankID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._UserRankID = value
				Me.SendPropertyChanged("UserRankID")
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
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Reports_ReportRestriction", Storage:="_Reports", ThisKey:="ReportID", OtherKey:="ReportID", IsForeignKey:=true)>  _
	Public Property Reports() As Reports
		Get
			Return Me._Reports.Entity
		End Get
		Set
			Dim previousValue As Reports = Me._Reports.Entity
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._Reports.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._Reports.Entity = Nothing
					previousValue.ReportRestrictions.Remove(Me)
				End If
				Me._Reports.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.ReportRestrictions.Add(Me)
					Me._ReportID = value.ReportID
				Else
					Me._ReportID = Nothing
				End If
				Me.SendPropertyChanged("Reports")
			End If
		End Set
	End Property
	
	Protected Overridable Sub SendPropertyChanging()
		If ((Me.PropertyChangingEvent Is Nothing)  _
					= false) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		If ((Me.PropertyChangedEvent Is Nothing)  _
					= false) Then
			RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
		End If
	End Sub
End Class

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.TablePrimaryColumn")>  _
Public Class TablePrimaryColumn
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _TableID As Integer
	
	Private _TableName As String
	
	Private _ClientPrimaryKeyColumnName As String
	
	Private _AggregationTableName As String
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Public Sub New()
		MyBase.New
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TableID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property TableID() As Integer
		Get
			Return Me._TableID
		End Get
		Set
			If ((Me._TableID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._TableID = value
				Me.SendPropertyChanged("TableID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TableName", DbType:="VarChar(100) NOT NULL", CanBeNull:=false)>  _
	Public Property TableName() As String
		Get
			Return Me._TableName
		End Get
		Set
			If (String.Equals(Me._TableName, value) = false) Then
				Me.SendPropertyChanging
				Me._TableName = value
				Me.SendPropertyChanged("TableName")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientPrimaryKeyColumnName", DbType:="VarChar(100) NOT NULL", CanBeNull:=false)>  _
	Public Property ClientPrimaryKeyColumnName() As String
		Get
			Return Me._ClientPrimaryKeyColumnName
		End Get
		Set
			If (String.Equals(Me._ClientPrimaryKeyColumnName, value) = false) Then
				Me.SendPropertyChanging
				Me._ClientPrimaryKeyColumnName = value
				Me.SendPropertyChanged("ClientPrimaryKeyColumnName")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AggregationTableName", DbType:="VarChar(100) NOT NULL", CanBeNull:=false)>  _
	Public Property AggregationTableName() As String
		Get
			Return Me._AggregationTableName
		End Get
		Set
			If (String.Equals(Me._AggregationTableName, value) = false) Then
				Me.SendPropertyChanging
				Me._AggregationTableName = value
				Me.SendPropertyChanged("AggregationTableName")
			End If
		End Set
	End Property
	
	Protected Overridable Sub SendPropertyChanging()
		If ((Me.PropertyChangingEvent Is Nothing)  _
					= false) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		If ((Me.PropertyChangedEvent Is Nothing)  _
					= false) Then
			RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
		End If
	End Sub
End Class
