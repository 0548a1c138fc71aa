' Maps one row of dbo.BPAM_ClientFileOwner for LINQ to SQL. The row ties a client file name and
' GUID string to a requestor user ID and an intended user ID, with creation and modification
' times, processed and successful flags, and comments. Each setter raises PropertyChanging, writes
' its field, then raises PropertyChanged, and does so only when the value really differs. Storage
' arguments let LINQ to SQL fill the private fields directly when rows load, without events. Here
' the file name, GUID string, both user IDs and both times are NOT NULL columns held in
' non-nullable types, and only the two flags and Comments may be null.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.BPAM_ClientFileOwner")>  _
Public Class BPAM_ClientFileOwner
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _TempOwnerID As Integer
    
    Private _ClientFileName As String
    
    Private _ClientFileNameGUID As String
    
    Private _RequestorUserID As Integer
    
    Private _IntendedUserID As Integer
    
    Private _DateCreated As Date
    
    Private _DateModified As Date
    
    Private _Processed As System.Nullable(Of Boolean)
    
    Private _Successful As System.Nullable(Of Boolean)
    
    Private _Comments As String
    
    ''' <summary>
    ''' Identity key filled by the database and copied back by AutoSync.OnInsert after the insert.
    ''' Until then every new object holds 0 here, so the key cannot tell unsaved rows apart.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TempOwnerID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property TempOwnerID() As Integer
        Get
            Return Me._TempOwnerID
        End Get
        Set
            If ((Me._TempOwnerID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._TempOwnerID = value
                Me.SendPropertyChanged("TempOwnerID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The mapping declares this column as not accepting null, so callers must assign a name before
    ''' the row is inserted. The 200-character width is not checked by this setter.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientFileName", DbType:="VarChar(200) NOT NULL", CanBeNull:=false)>  _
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
    ''' A plain Integer cannot hold Nothing, so a requestor that is never set is written to the
    ''' database as 0 rather than as null.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RequestorUserID", DbType:="Int NOT NULL")>  _
    Public Property RequestorUserID() As Integer
        Get
            Return Me._RequestorUserID
        End Get
        Set
            If ((Me._RequestorUserID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._RequestorUserID = value
                Me.SendPropertyChanged("RequestorUserID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IntendedUserID", DbType:="Int NOT NULL")>  _
    Public Property IntendedUserID() As Integer
        Get
            Return Me._IntendedUserID
        End Get
        Set
            If ((Me._IntendedUserID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._IntendedUserID = value
                Me.SendPropertyChanged("IntendedUserID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Date's default value lies below the earliest value the SQL DateTime type accepts, so
    ''' DateCreated and DateModified must both be assigned before the row is inserted.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateCreated", DbType:="DateTime NOT NULL")>  _
    Public Property DateCreated() As Date
        Get
            Return Me._DateCreated
        End Get
        Set
            ' Date equality compares ticks alone, so a shift of a single tick counts as a change
            ' while a value differing only in Kind does not.
            If ((Me._DateCreated = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._DateCreated = value
                Me.SendPropertyChanged("DateCreated")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateModified", DbType:="DateTime NOT NULL")>  _
    Public Property DateModified() As Date
        Get
            Return Me._DateModified
        End Get
        Set
            If ((Me._DateModified = value)  _
                        = false) Then
                ' Raised before the write so a listener such as the LINQ to SQL change tracker can
                ' capture the row's original state before it is altered.
                Me.SendPropertyChanging
                Me._DateModified = value
                Me.SendPropertyChanged("DateModified")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Processed", DbType:="Bit")>  _
    Public Property Processed() As System.Nullable(Of Boolean)
        Get
            Return Me._Processed
        End Get
        Set
            ' Processed and Successful are nullable, so Nothing, False and True are three distinct
            ' states; going from Nothing to False raises both events.
            If (Me._Processed.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Processed = value
                Me.SendPropertyChanged("Processed")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Successful", DbType:="Bit")>  _
    Public Property Successful() As System.Nullable(Of Boolean)
        Get
            Return Me._Successful
        End Get
        Set
            If (Me._Successful.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Successful = value
                Me.SendPropertyChanged("Successful")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Comments", DbType:="VarChar(200)")>  _
    Public Property Comments() As String
        Get
            Return Me._Comments
        End Get
        Set
            ' Comments may be Nothing, and String.Equals treats Nothing and an empty string as
            ' different, so replacing one with the other raises both events.
            If (String.Equals(Me._Comments, value) = false) Then
                Me.SendPropertyChanging
                Me._Comments = value
                Me.SendPropertyChanged("Comments")
            End If
        End Set
    End Property
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub SendPropertyChanging()
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            ' Every change passes the same shared empty-name arguments, so a handler cannot learn
            ' from them which property is about to change.
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            ' Handlers receive the exact string passed by the calling setter, which matches that
            ' property's name.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
