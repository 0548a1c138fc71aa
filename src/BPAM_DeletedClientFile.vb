' Maps one row of dbo.BPAM_DeletedClientFile for LINQ to SQL, recording a client file name, a GUID
' string, an optional user ID and a creation time. Setters follow the same order as the other
' notifying entities: compare, raise PropertyChanging, write, then raise PropertyChanged. Storage
' arguments let LINQ to SQL fill the private fields directly when rows load, without raising
' events.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.BPAM_DeletedClientFile")>  _
Public Class BPAM_DeletedClientFile
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _DeletedClientFileID As Integer
    
    Private _UserID As System.Nullable(Of Integer)
    
    Private _ClientFileName As String
    
    Private _DateCreated As Date
    
    Private _ClientFileNameGUID As String
    
    ''' <summary>
    ''' Identity key assigned by the database and copied back into the field by AutoSync.OnInsert
    ''' once the insert completes; a new object reads 0 until then.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DeletedClientFileID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property DeletedClientFileID() As Integer
        Get
            Return Me._DeletedClientFileID
        End Get
        Set
            If ((Me._DeletedClientFileID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._DeletedClientFileID = value
                Me.SendPropertyChanged("DeletedClientFileID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="Int")>  _
    Public Property UserID() As System.Nullable(Of Integer)
        Get
            Return Me._UserID
        End Get
        Set
            ' With Nullable Equals, Nothing equals Nothing but Nothing and 0 differ, so each move
            ' between them raises both events.
            If (Me._UserID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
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
                Me.SendPropertyChanging
                Me._ClientFileName = value
                Me.SendPropertyChanged("ClientFileName")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' DateCreated is the only NOT NULL column besides the key. It uses a non-nullable Date whose
    ''' default value cannot be stored in the SQL DateTime type, so it must be set before insert.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateCreated", DbType:="DateTime NOT NULL")>  _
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
    
    ''' <summary>
    ''' Nothing in this setter enforces the VarChar(100) width; an over-long value is only met when
    ''' the row reaches the database.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientFileNameGUID", DbType:="VarChar(100)")>  _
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
    
    Protected Overridable Sub SendPropertyChanging()
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            ' The shared empty-name arguments tell listeners that some column will change, not
            ' which one.
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            ' The arguments object is created only when at least one PropertyChanged handler is
            ' attached.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
