' Maps one row of dbo.BPAM_ClientFileShare_DTL for LINQ to SQL and links it through ShareID to one
' BPAM_ClientFileShare_HDR row. Each column setter compares the new value with the stored one.
' Only when they differ does it raise PropertyChanging before the write and PropertyChanged after
' it. The parent reference and ShareID stay in step: the association setter rewrites ShareID, and
' ShareID refuses direct changes once a parent is loaded or assigned.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel

 
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.BPAM_ClientFileShare_DTL")>  _
Public Class BPAM_ClientFileShare_DTL
	Implements INotifyPropertyChanging, INotifyPropertyChanged
	
	#Region "Private Fields"
	Private _DTLShareID As Integer
	Private _ShareID As Integer
	Private _ClientFileNameGUID As String
	Private _ReadOnly As Boolean
	''' <summary>
	''' Empty after the constructor. HasLoadedOrAssignedValue turns true once the parent is loaded
	''' or any value is assigned, even Nothing.
	''' </summary>
	Private _BPAM_ClientFileShare_HDR As EntityRef(Of BPAM_ClientFileShare_HDR)
	#End Region
	
	Public Sub New()
		MyBase.New
		Me._BPAM_ClientFileShare_HDR = New EntityRef(Of BPAM_ClientFileShare_HDR)
	End Sub
	
	#Region "Columns"
	Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	''' <summary>
	''' The database generates this key, and AutoSync.OnInsert copies it back after an insert, so it
	''' reads 0 until then.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DTLShareID", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property DTLShareID() As Integer
		Get
			Return Me._DTLShareID
		End Get
		Set
			If ((Me._DTLShareID = value)  _
						= false) Then 
				Me.SendPropertyChanging
				Me._DTLShareID = value
				Me.SendPropertyChanged("DTLShareID")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShareID", DbType:="Int NOT NULL")>  _
	Public Property ShareID() As Integer
		Get
			Return Me._ShareID
		End Get
		Set
			If ((Me._ShareID = value)  _
						= false) Then 
				' With a parent present, ShareID must change through BPAM_ClientFileShare_HDR, so
				' the key and the reference cannot disagree.
				If Me._BPAM_ClientFileShare_HDR.HasLoadedOrAssignedValue Then 
					Throw New ForeignKeyReferenceAlreadyHasValueException
				End If
				Me.SendPropertyChanging
				Me._ShareID = value
				Me.SendPropertyChanged("ShareID")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientFileNameGUID", DbType:="VarChar(50) NOT NULL", CanBeNull:=false)>  _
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

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ReadOnly", Name:="ReadOnly", DbType:="Bit NOT NULL")>  _
	Public Property [ReadOnly]() As Boolean
		Get
			Return Me._ReadOnly
		End Get
		Set
			If ((Me._ReadOnly = value)  _
						= false) Then 
				Me.SendPropertyChanging
				Me._ReadOnly = value
				Me.SendPropertyChanged("ReadOnly")
			End If
		End Set
	End Property
	#End Region
	
	#Region "Parents"
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Storage:="_BPAM_ClientFileShare_HDR", Name:="BPAM_ClientFileShare_HDR_BPAM_ClientFileShare_DTL", ThisKey:="ShareID", OtherKey:="ShareID", IsForeignKey:=true)>  _
	Public Property BPAM_ClientFileShare_HDR() As BPAM_ClientFileShare_HDR
		Get
			Return Me._BPAM_ClientFileShare_HDR.Entity
		End Get
		Set
			Dim previousValue As BPAM_ClientFileShare_HDR = Me._BPAM_ClientFileShare_HDR.Entity
			' The HasLoadedOrAssignedValue test lets a first assignment of Nothing still run and
			' mark the reference as assigned.
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._BPAM_ClientFileShare_HDR.HasLoadedOrAssignedValue = false)) Then 
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then 
					' The reference is cleared before Remove because Remove runs the parent's
					' detach callback, which assigns Nothing here again. With the reference
					' already Nothing and assigned, that nested call does nothing instead of
					' recursing.
					Me._BPAM_ClientFileShare_HDR.Entity = Nothing
					previousValue.BPAM_ClientFileShare_DTLs.Remove(Me)
				End If
				' This is set before Add for the same reason: the attach callback assigns this
				' same parent and returns at once.
				Me._BPAM_ClientFileShare_HDR.Entity = value
				If ((value Is Nothing)  _
							= false) Then 
					value.BPAM_ClientFileShare_DTLs.Add(Me)
					' The field is written directly because the ShareID setter would now throw.
					' For example, a parent with ShareID 7 gives this row ShareID 7, and Nothing
					' leaves 0.
					Me._ShareID = value.ShareID
				Else 
					Me._ShareID = Nothing
				End If
				Me.SendPropertyChanged("BPAM_ClientFileShare_HDR")
			End If
		End Set
	End Property
	#End Region
	
	#Region "Attachments"
	''' <summary>
	''' One instance serves every row because the changing notification never names a property.
	''' </summary>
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
	#End Region
End Class
