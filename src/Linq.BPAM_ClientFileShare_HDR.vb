' Maps one row of dbo.BPAM_ClientFileShare_HDR for LINQ to SQL and holds the
' BPAM_ClientFileShare_DTL rows that carry its ShareID. Column setters raise PropertyChanging and
' PropertyChanged only when the value really changes. The child collection is an EntitySet wired
' to attach and detach callbacks. Adding or removing a child in it therefore also sets or clears
' that child's parent reference, which copies or resets the child's ShareID. Either end of the
' link can be edited and the other follows.
Imports System
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel

 
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.BPAM_ClientFileShare_HDR")>  _
Public Class BPAM_ClientFileShare_HDR
	Implements INotifyPropertyChanging, INotifyPropertyChanged
	
	#Region "Private Fields"
	Private _ShareID As Integer
	Private _UserID As Integer
	Private _ShareUserID As Integer
	Private _CreatedDate As Date
	Private _Status As Integer
	Private _ShareGUID As String
	Private _ModifiedDate As Global.System.Nullable(Of Date)
	''' <summary>
	''' Created once in the constructor and never replaced; the property setter changes only its
	''' contents.
	''' </summary>
	Private _BPAM_ClientFileShare_DTLs As EntitySet(Of BPAM_ClientFileShare_DTL)
	#End Region
	
	Public Sub New()
		MyBase.New
		' Passing the two callbacks here is what makes Add and Remove on the set update each
		' child's parent.
		Me._BPAM_ClientFileShare_DTLs = New EntitySet(Of BPAM_ClientFileShare_DTL)(AddressOf Me.attach_BPAM_ClientFileShare_DTLs, AddressOf Me.detach_BPAM_ClientFileShare_DTLs)
	End Sub
	
	#Region "Columns"
	Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	''' <summary>
	''' Identity key filled by the database and copied back on insert through AutoSync.OnInsert. A
	''' child attached before the insert copies whatever value this holds at that moment.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShareID", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property ShareID() As Integer
		Get
			Return Me._ShareID
		End Get
		Set
			If ((Me._ShareID = value)  _
						= false) Then 
				Me.SendPropertyChanging
				Me._ShareID = value
				Me.SendPropertyChanged("ShareID")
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

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShareUserID", DbType:="Int NOT NULL")>  _
	Public Property ShareUserID() As Integer
		Get
			Return Me._ShareUserID
		End Get
		Set
			If ((Me._ShareUserID = value)  _
						= false) Then 
				Me.SendPropertyChanging
				Me._ShareUserID = value
				Me.SendPropertyChanged("ShareUserID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreatedDate", DbType:="DateTime NOT NULL")>  _
	Public Property CreatedDate() As Date
		Get
			Return Me._CreatedDate
		End Get
		Set
			' Date.Compare looks only at ticks, so two values at the same tick but with different
			' Kind count as equal and raise no events.
			If (Date.Compare(Me._CreatedDate, value) <> 0) Then 
				Me.SendPropertyChanging
				Me._CreatedDate = value
				Me.SendPropertyChanged("CreatedDate")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Status", DbType:="Int NOT NULL")>  _
	Public Property Status() As Integer
		Get
			Return Me._Status
		End Get
		Set
			If ((Me._Status = value)  _
						= false) Then 
				Me.SendPropertyChanging
				Me._Status = value
				Me.SendPropertyChanged("Status")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShareGUID", DbType:="VarChar(50) NOT NULL", CanBeNull:=false)>  _
	Public Property ShareGUID() As String
		Get
			Return Me._ShareGUID
		End Get
		Set
			If (String.Equals(Me._ShareGUID, value) = false) Then 
				Me.SendPropertyChanging
				Me._ShareGUID = value
				Me.SendPropertyChanged("ShareGUID")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ModifiedDate", DbType:="Datetime NULL")>  _
	Public Property ModifiedDate() As Global.System.Nullable(Of Date)
		Get
			Return Me._ModifiedDate
		End Get
		Set
			' Nullable Equals treats two Nothing values as equal, so clearing an already empty
			' date raises nothing. Nothing against a date counts as a change.
			If (Me._ModifiedDate.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._ModifiedDate = value
				Me.SendPropertyChanged("ModifiedDate")
			End If
		End Set
	End Property
	#End Region
	
	#Region "Children"
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Storage:="_BPAM_ClientFileShare_DTLs", Name:="BPAM_ClientFileShare_HDR_BPAM_ClientFileShare_DTL", ThisKey:="ShareID", OtherKey:="ShareID")>  _
	Public Property BPAM_ClientFileShare_DTLs() As EntitySet(Of BPAM_ClientFileShare_DTL)
		Get
			Return Me._BPAM_ClientFileShare_DTLs
		End Get
		Set
			' Assign swaps the current children for those in value, and each removal and addition
			' goes through the detach and attach callbacks below.
			Me._BPAM_ClientFileShare_DTLs.Assign(value)
		End Set
	End Property
	#End Region
	
	#Region "Attachments"
	Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)
	
	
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
	
	''' <summary>
	''' Raises this row's changing event and then sets the child's parent to this row. The child's
	''' setter copies ShareID, so a row with ShareID 12 gives the child ShareID 12.
	''' </summary>
	Private Sub attach_BPAM_ClientFileShare_DTLs(ByVal entity As BPAM_ClientFileShare_DTL)
		Me.SendPropertyChanging
		entity.BPAM_ClientFileShare_HDR = Me
	End Sub
	
	''' <summary>
	''' Clearing the child's parent makes the child's own setter reset its ShareID to 0.
	''' </summary>
	Private Sub detach_BPAM_ClientFileShare_DTLs(ByVal entity As BPAM_ClientFileShare_DTL)
		Me.SendPropertyChanging
		entity.BPAM_ClientFileShare_HDR = Nothing
	End Sub
	#End Region
End Class
