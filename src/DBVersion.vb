' Maps each row of the dbo.DBVersion table onto one object through LINQ to SQL, each property
' stored in the private field named by its Storage setting. Every setter compares the incoming
' value with the stored one and, only when they differ, raises PropertyChanging before the write
' and PropertyChanged with the property name after it. This lets a DataContext track changes by
' listening to events rather than keeping its own copy of the object. CentralDBVersionID is an
' identity primary key filled in by the database on insert. UpdateVer is a rowversion column that
' is refreshed after every insert and update. The class has no associations to other tables.
Option Strict On

Imports System
Imports System.Data
Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.DBVersion")>  _
Public Class DBVersion
    Implements INotifyPropertyChanging, INotifyPropertyChanged
	
    ''' <summary>
    ''' One shared instance serves every object and every property; the empty name only signals that
    ''' something is about to change, and the name that changed travels later in PropertyChanged.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = new PropertyChangingEventArgs(String.Empty)
    
    Private _CentralDBVersionID As Integer
    
    Private _UserID As Integer
    
    Private _DBVersionID As Integer
    
    Private _Version As Integer
    
    Private _LastUpdateScript As Date
    
    Private _DateCreated As Date
    
    Private _DateModified As Date
    
    Private _UpdateVer As System.Data.Linq.Binary
    
    Private _LastUpdateReferenceData As Date
    
    Private _IDSeriesFrom As System.Nullable(Of Integer)
    
    Private _IDSeriesTo As System.Nullable(Of Integer)
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' IsDbGenerated keeps this column out of the INSERT, and AutoSync.OnInsert copies the identity
    ''' value that the database produced back into the field once SubmitChanges has inserted the
    ''' row.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralDBVersionID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property CentralDBVersionID() As Integer
        Get
            Return Me._CentralDBVersionID
        End Get
        Set
            ' Assigning the value already held raises no events, so the object is not marked as
            ' modified. For example, setting 12 when the field holds 12 does nothing.
            If ((Me._CentralDBVersionID = value)  _
                        = false) Then
                ' Changing has to fire before the field is overwritten, so a listener can still
                ' read the old value.
                Me.SendPropertyChanging
                Me._CentralDBVersionID = value
                Me.SendPropertyChanged("CentralDBVersionID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' With UpdateCheck.Never, the old value of this column is left out of the WHERE clause of
    ''' UPDATE and DELETE statements. Concurrency checks therefore depend on the UpdateVer column
    ''' alone.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DBVersionID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DBVersionID() As Integer
        Get
            Return Me._DBVersionID
        End Get
        Set
            If ((Me._DBVersionID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._DBVersionID = value
                Me.SendPropertyChanged("DBVersionID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Version", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Version() As Integer
        Get
            Return Me._Version
        End Get
        Set
            If ((Me._Version = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Version = value
                Me.SendPropertyChanged("Version")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LastUpdateScript", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property LastUpdateScript() As Date
        Get
            Return Me._LastUpdateScript
        End Get
        Set
            ' Date equality compares ticks only. A value that differs from the stored one only in
            ' its Kind counts as equal, and no events are raised.
            If ((Me._LastUpdateScript = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._LastUpdateScript = value
                Me.SendPropertyChanged("LastUpdateScript")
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
    ''' IsVersion marks the rowversion column that LINQ to SQL compares on update and delete to
    ''' detect conflicting edits. AutoSync.Always reloads it after every insert and update, so the
    ''' object keeps the current value.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UpdateVer", AutoSync:=AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=false, IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property UpdateVer() As System.Data.Linq.Binary
        Get
            Return Me._UpdateVer
        End Get
        Set
            ' Binary is a reference type, so the shared Object.Equals copes with Nothing on either
            ' side and otherwise compares the byte contents.
            If (Object.Equals(Me._UpdateVer, value) = false) Then
                Me.SendPropertyChanging
                Me._UpdateVer = value
                Me.SendPropertyChanged("UpdateVer")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LastUpdateReferenceData", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property LastUpdateReferenceData() As Date
        Get
            Return Me._LastUpdateReferenceData
        End Get
        Set
            If ((Me._LastUpdateReferenceData = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._LastUpdateReferenceData = value
                Me.SendPropertyChanged("LastUpdateReferenceData")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The column allows NULL, so IDSeriesFrom and IDSeriesTo can hold Nothing as well as a number.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDSeriesFrom", DbType:="Int")>  _
    Public Property IDSeriesFrom() As System.Nullable(Of Integer)
        Get
            Return Me._IDSeriesFrom
        End Get
        Set
            ' Nullable.Equals treats two Nothing values as equal and Nothing against a number as
            ' different. Clearing a set value raises the events once, and clearing it again raises
            ' nothing.
            If (Me._IDSeriesFrom.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._IDSeriesFrom = value
                Me.SendPropertyChanged("IDSeriesFrom")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDSeriesTo", DbType:="Int")>  _
    Public Property IDSeriesTo() As System.Nullable(Of Integer)
        Get
            Return Me._IDSeriesTo
        End Get
        Set
            If (Me._IDSeriesTo.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._IDSeriesTo = value
                Me.SendPropertyChanged("IDSeriesTo")
            End If
        End Set
    End Property
    
    Protected Overridable Sub SendPropertyChanging()
        ' PropertyChangingEvent is the hidden delegate field that VB creates for the event; when
        ' nobody has subscribed, the raise is skipped.
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    ''' <summary>
    ''' A new PropertyChangedEventArgs is built on each call because each one carries the name of
    ''' the property that changed.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
