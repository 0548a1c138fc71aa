' Maps one row of the dbo.BPAM_ClientFileChangeOwner table for LINQ to SQL. The row holds a user
' ID, a client file name, a GUID string, processed and successful flags, and a modification time.
' Each setter compares the new value with its backing field. Only when they differ does it raise
' PropertyChanging, write the field, then raise PropertyChanged through the two Send methods at
' the end of the class. LINQ to SQL reads and writes the private fields named in each Storage
' argument directly, so loading rows fills the fields without raising either event. Apart from the
' key, every column here may be null.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.BPAM_ClientFileChangeOwner")>  _
Public Class BPAM_ClientFileChangeOwner
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' One shared instance with an empty property name serves every PropertyChanging notification,
    ''' so a change allocates no new arguments object. The empty name tells listeners only that
    ''' something on the object will change.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _ChangeOwnerID As Integer
    
    Private _UserID As System.Nullable(Of Integer)
    
    Private _ClientFileName As String
    
    Private _ClientFileNameGUID As String
    
    Private _IsProcessed As System.Nullable(Of Boolean)
    
    Private _IsSuccessful As System.Nullable(Of Boolean)
    
    Private _DateModified As System.Nullable(Of Date)
    
    ''' <summary>
    ''' The database assigns this identity key. AutoSync.OnInsert makes LINQ to SQL copy the
    ''' generated number back into the field after the insert, so a new object reads 0 until its
    ''' insert is submitted.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangeOwnerID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property ChangeOwnerID() As Integer
        Get
            Return Me._ChangeOwnerID
        End Get
        Set
            If ((Me._ChangeOwnerID = value)  _
                        = false) Then
                ' Raised before the field is written so the change tracker can record the original
                ' value; raising it after the write would let it see only the new value.
                Me.SendPropertyChanging
                Me._ChangeOwnerID = value
                Me.SendPropertyChanged("ChangeOwnerID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="Int")>  _
    Public Property UserID() As System.Nullable(Of Integer)
        Get
            Return Me._UserID
        End Get
        Set
            ' Nullable Equals treats two Nothing values as equal but Nothing and 0 as different,
            ' so clearing the user ID to Nothing raises both events.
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
            ' The shared String.Equals accepts Nothing on either side and compares ordinally with
            ' case, so "a.txt" to "A.txt" counts as a change while Nothing to Nothing does not.
            If (String.Equals(Me._ClientFileName, value) = false) Then
                Me.SendPropertyChanging
                Me._ClientFileName = value
                Me.SendPropertyChanged("ClientFileName")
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
                Me.SendPropertyChanging
                Me._ClientFileNameGUID = value
                Me.SendPropertyChanged("ClientFileNameGUID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IsProcessed", DbType:="Bit")>  _
    Public Property IsProcessed() As System.Nullable(Of Boolean)
        Get
            Return Me._IsProcessed
        End Get
        Set
            If (Me._IsProcessed.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._IsProcessed = value
                Me.SendPropertyChanged("IsProcessed")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IsSuccessful", DbType:="Bit")>  _
    Public Property IsSuccessful() As System.Nullable(Of Boolean)
        Get
            Return Me._IsSuccessful
        End Get
        Set
            If (Me._IsSuccessful.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._IsSuccessful = value
                Me.SendPropertyChanged("IsSuccessful")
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
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub SendPropertyChanging()
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    ''' <summary>
    ''' A new arguments object carries the property name, and the Nothing check skips creating it
    ''' when no handler is attached.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
