' Maps one row of dbo.LabTestPreloggedPaddocks for LINQ to SQL, linking a paddock id to a parent
' LabTestPrelogged. Column properties compare, raise PropertyChanging, write and then raise
' PropertyChanged, which feeds the DataContext's change tracker. UserID and LabTestPreloggedID
' form the key shared with the LabTestPrelogged association, and its setter keeps the parent's
' collection and those two fields in step. No column sets UpdateCheck and none is a version, so
' every mapped column takes part in the conflict check on update.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.LabTestPreloggedPaddocks")> _
Public Class LabTestPreloggedPaddock
    Implements INotifyPropertyChanging, INotifyPropertyChanged
    
    ''' <summary>
    ''' One shared args instance with an empty name, reused for every PropertyChanging event.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _CentralLabTestPreloggedPaddockID As Integer
    
    Private _UserID As Integer
    
    Private _LabTestPreloggedPaddockID As Integer
    
    Private _LabTestPreloggedID As Integer
    
    Private _PaddockID As Integer
    
    Private _LabTestPrelogged As EntityRef(Of LabTestPrelogged)
    
    Public Sub New()
        MyBase.New
        Me._LabTestPrelogged = Nothing
    End Sub
    
    ''' <summary>
    ''' Identity primary key, read back after insert. The property is named
    ''' CentralLabTestPreloggedPaddocksID while its field lacks the s, and the change notification
    ''' uses the property name.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralLabTestPreloggedPaddockID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property CentralLabTestPreloggedPaddocksID() As Integer
        Get
            Return Me._CentralLabTestPreloggedPaddockID
        End Get
        Set
            If ((Me._CentralLabTestPreloggedPaddockID = value)  _
                        = false) Then 
                Me.SendPropertyChanging
                Me._CentralLabTestPreloggedPaddockID = value
                Me.SendPropertyChanged("CentralLabTestPreloggedPaddocksID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Without an UpdateCheck setting this column uses the LINQ to SQL default, so its original
    ''' value joins the WHERE clause of updates.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="Int NOT NULL")>  _
    Public Property UserID() As Integer
        Get
            Return Me._UserID
        End Get
        Set
            If ((Me._UserID = value)  _
                        = false) Then 
                ' Only the LabTestPrelogged reference guards this key. Once that reference is
                ' loaded or assigned, direct writes throw so the key cannot drift from the parent.
                If Me._LabTestPrelogged.HasLoadedOrAssignedValue Then 
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Not part of the association, so it can change at any time without the guard.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LabTestPreloggedPaddockID", DbType:="Int NOT NULL")>  _
    Public Property LabTestPreloggedPaddockID() As Integer
        Get
            Return Me._LabTestPreloggedPaddockID
        End Get
        Set
            If ((Me._LabTestPreloggedPaddockID = value)  _
                        = false) Then 
                Me.SendPropertyChanging
                Me._LabTestPreloggedPaddockID = value
                Me.SendPropertyChanged("LabTestPreloggedPaddockID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LabTestPreloggedID", DbType:="Int NOT NULL")>  _
    Public Property LabTestPreloggedID() As Integer
        Get
            Return Me._LabTestPreloggedID
        End Get
        Set
            If ((Me._LabTestPreloggedID = value)  _
                        = false) Then 
                If Me._LabTestPrelogged.HasLoadedOrAssignedValue Then 
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._LabTestPreloggedID = value
                Me.SendPropertyChanged("LabTestPreloggedID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Plain column with no mapped association, so no reference keeps it in step.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PaddockID", DbType:="Int NOT NULL")>  _
    Public Property PaddockID() As Integer
        Get
            Return Me._PaddockID
        End Get
        Set
            If ((Me._PaddockID = value)  _
                        = false) Then 
                Me.SendPropertyChanging
                Me._PaddockID = value
                Me.SendPropertyChanged("PaddockID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="LabTestPrelogged_LabTestPreloggedPaddock", Storage:="_LabTestPrelogged", ThisKey:="UserID,LabTestPreloggedID", OtherKey:="UserID,LabTestPreloggedID", IsForeignKey:=true)>  _
    Public Property LabTestPrelogged() As LabTestPrelogged
        Get
            Return Me._LabTestPrelogged.Entity
        End Get
        Set
            Dim previousValue As LabTestPrelogged = Me._LabTestPrelogged.Entity
            ' Also passes when the reference has never been loaded or assigned, so a first
            ' assignment of Nothing still locks the key properties.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._LabTestPrelogged.HasLoadedOrAssignedValue = false)) Then 
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then 
                    ' Cleared before removal from the old parent's collection, so a re-entrant
                    ' call with Nothing finds no change.
                    Me._LabTestPrelogged.Entity = Nothing
                    previousValue.LabTestPreloggedPaddocks.Remove(Me)
                End If
                Me._LabTestPrelogged.Entity = value
                If (Not (value) Is Nothing) Then 
                    value.LabTestPreloggedPaddocks.Add(Me)
                    ' Key fields are copied from the parent without their own events. A parent
                    ' with 3 and 15 gives 3 and 15, while Nothing resets both to 0.
                    Me._UserID = value.UserID
                    Me._LabTestPreloggedID = value.LabTestPreloggedID
                Else
                    Me._UserID = CType(Nothing,Integer)
                    Me._LabTestPreloggedID = CType(Nothing,Integer)
                End If
                Me.SendPropertyChanged("LabTestPrelogged")
            End If
        End Set
    End Property
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Skips raising when no handler is attached.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Me.PropertyChangingEvent Is Nothing)  _
                    = false) Then 
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    ''' <summary>
    ''' Sends a fresh args object naming the changed property.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Me.PropertyChangedEvent Is Nothing)  _
                    = false) Then 
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
