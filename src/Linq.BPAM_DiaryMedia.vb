' Maps one row of dbo.BPAM_DiaryMedia for LINQ to SQL: integer identifiers, two file name strings,
' a binary Media payload, text notes, a modification date, a GUID and an active flag. The class
' has no associations, so the constructor has nothing to wire. Each setter writes its field only
' when the new value differs from the stored one. Around that write it raises PropertyChanging
' before and PropertyChanged after, so a change tracker records originals and is not woken by
' repeated equal assignments. Four text or binary columns are kept out of the concurrency check
' LINQ to SQL performs on update.
Imports System
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel

 
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.BPAM_DiaryMedia")>  _
Public Class BPAM_DiaryMedia
	Implements INotifyPropertyChanging, INotifyPropertyChanged
	
	#Region "Private Fields"
	Private _CentralDiaryMediaID As Integer
	Private _UserID As Integer
	Private _ClientFileName As String
	Private _ClientFileNameGUID As String
	Private _ID As Integer
	''' <summary>
	''' Nullable because the column allows NULL; Nothing stands for a missing value, which is
	''' distinct from 0.
	''' </summary>
	Private _diaryID As Global.System.Nullable(Of Integer)
	Private _mediaType As String
	Private _Media As Global.System.Data.Linq.Binary
	Private _MediaNotes As String
	Private _DateModified As Global.System.Nullable(Of Date)
	''' <summary>
	''' Nullable Guid, so a row may carry no value here at all rather than an empty Guid.
	''' </summary>
	Private _UniqueRefLocal As Global.System.Nullable(Of Global.System.Guid)
	''' <summary>
	''' Three states: True, False, or Nothing for a NULL Bit.
	''' </summary>
	Private _IsActive As Global.System.Nullable(Of Boolean)
	''' <summary>
	''' This field backs the MediaSubject property. The column attribute names no column, so the
	''' mapping and the change notifications both use MediaSubject.
	''' </summary>
	Private _MediaOrig As String
	#End Region
	
	Public Sub New()
		MyBase.New
	End Sub
	
	#Region "Columns"
	Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	''' <summary>
	''' The database generates this key, and AutoSync.OnInsert writes it back after an insert;
	''' before that it reads 0.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralDiaryMediaID", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property CentralDiaryMediaID() As Integer
		Get
			Return Me._CentralDiaryMediaID
		End Get
		Set
			If ((Me._CentralDiaryMediaID = value)  _
						= false) Then 
				Me.SendPropertyChanging
				Me._CentralDiaryMediaID = value
				Me.SendPropertyChanged("CentralDiaryMediaID")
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

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientFileName", DbType:="VarChar(100) NOT NULL", CanBeNull:=false)>  _
	Public Property ClientFileName() As String
		Get
			Return Me._ClientFileName
		End Get
		Set
			' String.Equals is ordinal and accepts Nothing, so replacing Nothing with an empty
			' string counts as a change and raises both events.
			If (String.Equals(Me._ClientFileName, value) = false) Then 
				Me.SendPropertyChanging
				Me._ClientFileName = value
				Me.SendPropertyChanged("ClientFileName")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientFileNameGUID", DbType:="VarChar(100) NOT NULL", CanBeNull:=false)>  _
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
	''' Unlike CentralDiaryMediaID this column is not generated, so it holds only what the caller
	''' assigns, 0 if never set.
	''' </summary>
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

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_diaryID", DbType:="Int")>  _
	Public Property diaryID() As Global.System.Nullable(Of Integer)
		Get
			Return Me._diaryID
		End Get
		Set
			' Nullable Equals counts Nothing against Nothing as equal but Nothing against 0 as
			' different, so setting 0 on an empty value raises both events.
			If (Me._diaryID.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._diaryID = value
				Me.SendPropertyChanged("diaryID")
			End If
		End Set
	End Property

	''' <summary>
	''' UpdateCheck.Never keeps this column out of the WHERE clause used for optimistic concurrency.
	''' An update is therefore not refused because this value changed in the database meanwhile, and
	''' SQL Server cannot compare NText with the equality operator anyway.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_mediaType", DbType:="NText", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property mediaType() As String
		Get
			Return Me._mediaType
		End Get
		Set
			If (String.Equals(Me._mediaType, value) = false) Then 
				Me.SendPropertyChanging
				Me._mediaType = value
				Me.SendPropertyChanged("mediaType")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Media", DbType:="VarBinary(MAX)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property Media() As Global.System.Data.Linq.Binary
		Get
			Return Me._Media
		End Get
		Set
			' Object.Equals treats two Nothing values as equal and otherwise defers to Binary's
			' Equals, which compares the bytes, so assigning an identical copy raises nothing.
			If (Object.Equals(Me._Media, value) = false) Then 
				Me.SendPropertyChanging
				Me._Media = value
				Me.SendPropertyChanged("Media")
			End If
		End Set
	End Property

	''' <summary>
	''' Excluded from the concurrency check for the same reason as mediaType.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MediaNotes", DbType:="NText", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property MediaNotes() As String
		Get
			Return Me._MediaNotes
		End Get
		Set
			If (String.Equals(Me._MediaNotes, value) = false) Then 
				Me.SendPropertyChanging
				Me._MediaNotes = value
				Me.SendPropertyChanged("MediaNotes")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateModified", DbType:="DateTime")>  _
	Public Property DateModified() As Global.System.Nullable(Of Date)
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
	Public Property UniqueRefLocal() As Global.System.Nullable(Of Global.System.Guid)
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

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IsActive", DbType:="Bit")>  _
	Public Property IsActive() As Global.System.Nullable(Of Boolean)
		Get
			Return Me._IsActive
		End Get
		Set
			If (Me._IsActive.Equals(value) = false) Then 
				Me.SendPropertyChanging
				Me._IsActive = value
				Me.SendPropertyChanged("IsActive")
			End If
		End Set
	End Property

	''' <summary>
	''' Excluded from the update concurrency check like the text and binary columns, though this one
	''' is a bounded varchar.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MediaOrig", DbType:="varchar(100)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property MediaSubject() As String
		Get
			Return Me._MediaOrig
		End Get
		Set
			If (String.Equals(Me._MediaOrig, value) = false) Then 
				Me.SendPropertyChanging
				Me._MediaOrig = value
				Me.SendPropertyChanged("MediaSubject")
			End If
		End Set
	End Property
	#End Region
	
	#Region "Attachments"
	''' <summary>
	''' Shared by all rows because the changing event never names a property, so no per-call
	''' allocation is needed.
	''' </summary>
	Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)
	

	''' <summary>
	''' Handlers get an empty property name and learn only that something on this row is about to
	''' change.
	''' </summary>
	Protected Overridable Sub SendPropertyChanging()  
		If ((Me.PropertyChangingEvent Is Nothing)  _
					= false) Then 
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub

	''' <summary>
	''' New arguments are built on each call because, unlike the changing event, every one carries
	''' the name of the property that changed.
	''' </summary>
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])  
		If ((Me.PropertyChangedEvent Is Nothing)  _
					= false) Then 
			RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
		End If
	End Sub
	#End Region
End Class
