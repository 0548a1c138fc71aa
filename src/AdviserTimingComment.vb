' Maps one row of dbo.AdviserTimingComment to an object that LINQ to SQL can query, insert and
' update. Each column is a property whose setter raises PropertyChanging before and
' PropertyChanged after a real change, so a tracking DataContext sees the edit. The row belongs to
' a parent TimingComment through the composite key UserID plus TimingCommentID. The TimingComment
' property keeps the reference, the parent's AdviserTimingComments collection and those two key
' fields in step. Once that reference is loaded or assigned, the key fields can change only
' through it.
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.AdviserTimingComment")>  _
Public Class AdviserTimingComment
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	''' <summary>
	''' One shared instance serves every PropertyChanging event; it carries no property name, so
	''' listeners learn only that some property of this object is about to change.
	''' </summary>
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _CentralAdviserTimingCommentID As Integer
	
	Private _UserID As Integer
	
	Private _AdviserTimingCommentID As Integer
	
	Private _TimingCommentID As Integer
	
	Private _DateCreated As Date
	
	Private _DateModified As Date
	
	Private _UpdateVer As System.Data.Linq.Binary
	
	''' <summary>
	''' Holds the parent row once it is loaded or assigned; its HasLoadedOrAssignedValue decides
	''' whether the raw key setters may still run.
	''' </summary>
	Private _TimingComment As EntityRef(Of TimingComment)
	
	Public Sub New()
		MyBase.New
		Me._TimingComment = CType(Nothing,EntityRef(Of TimingComment))
	End Sub
	
	''' <summary>
	''' Identity primary key: the database generates it, and AutoSync.OnInsert copies the new value
	''' back into this field after the insert.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralAdviserTimingCommentID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property CentralAdviserTimingCommentID() As Integer
		Get
			Return Me._CentralAdviserTimingCommentID
		End Get
		Set
			' Assigning the value already held raises no events, so an unchanged property does not
			' mark the object as modified.
			If ((Me._CentralAdviserTimingCommentID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._CentralAdviserTimingCommentID = value
				Me.SendPropertyChanged("CentralAdviserTimingCommentID")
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
				' UserID is half of the foreign key to TimingComment; once the reference holds a
				' value, a direct change would leave key and reference disagreeing, so it throws
				' and the change must go through TimingComment.
				If Me._TimingComment.HasLoadedOrAssignedValue Then
					Throw New ForeignKeyReferenceAlreadyHasValueException
				End If
				Me.SendPropertyChanging
				Me._UserID = value
				Me.SendPropertyChanged("UserID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdviserTimingCommentID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property AdviserTimingCommentID() As Integer
		Get
			Return Me._AdviserTimingCommentID
		End Get
		Set
			If ((Me._AdviserTimingCommentID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._AdviserTimingCommentID = value
				Me.SendPropertyChanged("AdviserTimingCommentID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TimingCommentID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property TimingCommentID() As Integer
		Get
			Return Me._TimingCommentID
		End Get
		Set
			If ((Me._TimingCommentID = value)  _
						= false) Then
				' Same rule as UserID, for the other half of the composite foreign key.
				If Me._TimingComment.HasLoadedOrAssignedValue Then
					Throw New ForeignKeyReferenceAlreadyHasValueException
				End If
				Me.SendPropertyChanging
				Me._TimingCommentID = value
				Me.SendPropertyChanged("TimingCommentID")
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
	''' Rowversion column: IsVersion makes it the concurrency token, and AutoSync.Always reloads it
	''' after every insert and update.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UpdateVer", AutoSync:=AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=false, IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property UpdateVer() As System.Data.Linq.Binary
		Get
			Return Me._UpdateVer
		End Get
		Set
			' Object.Equals copes with Nothing on either side before comparing the two Binary
			' values.
			If (Object.Equals(Me._UpdateVer, value) = false) Then
				Me.SendPropertyChanging
				Me._UpdateVer = value
				Me.SendPropertyChanged("UpdateVer")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="TimingComment_AdviserTimingComment", Storage:="_TimingComment", ThisKey:="UserID,TimingCommentID", OtherKey:="UserID,TimingCommentID", IsForeignKey:=true)>  _
	Public Property TimingComment() As TimingComment
		Get
			Return Me._TimingComment.Entity
		End Get
		Set
			Dim previousValue As TimingComment = Me._TimingComment.Entity
			' The second test lets a first assignment go through even when it equals the current
			' Entity (for example Nothing on a reference not yet loaded), so the reference counts
			' as assigned afterwards.
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._TimingComment.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					' Entity is cleared before the Remove so that if the removal sets this
					' property back to Nothing, that nested call meets the guard above and does
					' nothing.
					Me._TimingComment.Entity = Nothing
					previousValue.AdviserTimingComments.Remove(Me)
				End If
				Me._TimingComment.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					' Entity already holds value here, so a nested set of this property to the
					' same parent also stops at the guard.
					value.AdviserTimingComments.Add(Me)
					' Writes the backing fields directly because the UserID and TimingCommentID
					' setters would throw now that the reference is assigned; a parent with UserID
					' 7 and TimingCommentID 3 leaves this row holding 7 and 3, with no separate
					' change events for them.
					Me._UserID = value.UserID
					Me._TimingCommentID = value.TimingCommentID
				Else
					' With no parent, both key fields fall back to 0, the Integer default.
					Me._UserID = CType(Nothing,Integer)
					Me._TimingCommentID = CType(Nothing,Integer)
				End If
				Me.SendPropertyChanged("TimingComment")
			End If
		End Set
	End Property
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	''' <summary>
	''' Raises nothing when no handler is attached; Overridable lets a subclass intercept every
	''' change notice.
	''' </summary>
	Protected Overridable Sub SendPropertyChanging()
		If ((Me.PropertyChangingEvent Is Nothing)  _
					= false) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		If ((Me.PropertyChangedEvent Is Nothing)  _
					= false) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub
End Class
