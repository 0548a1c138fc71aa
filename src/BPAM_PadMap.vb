' Maps one row of dbo.BPAM_PadMaps to a LINQ to SQL entity using the same field-backed,
' change-notifying properties. Setters compare the values, raise PropertyChanging, store, then
' raise PropertyChanged, while row loads and identity syncing write the storage fields directly.
' Two shapes are held twice: as VarBinary(MAX) bytes in padShape and arabShp, and as Text in
' padShapeWKT and arabShpWKT. The class sets each member of a pair independently and never derives
' one from the other.
Imports System.Data.Linq.Mapping
Imports System.Data.Linq
Imports System.ComponentModel

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.BPAM_PadMaps")> _
Public Class BPAM_PadMap
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Shared across all instances, so PropertyChanging always carries an empty name; listeners
    ''' learn which member changed only from PropertyChanged.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _CentralPadMapsID As Integer

    Private _UserID As Integer

    Private _ClientFileName As String

    ''' <summary>
    ''' _ID and _pad_ID are NOT NULL integers separate from the identity key; a new instance inserts
    ''' 0 for each unless they are assigned.
    ''' </summary>
    Private _ID As Integer

    Private _pad_ID As Integer

    ''' <summary>
    ''' Binary and String fields default to Nothing and are written as NULL if left unset.
    ''' </summary>
    Private _padShape As System.Data.Linq.Binary

    Private _arabShp As System.Data.Linq.Binary

    Private _DateModified As System.Nullable(Of Date)

    Private _UniqueRefLocal As System.Nullable(Of System.Guid)

    Private _IsActive As Boolean

    Private _ClientFileNameGUID As String

    Private _padShapeWKT As String

    Private _arabShpWKT As String

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' SQL Server assigns this identity key. AutoSync.OnInsert copies it back into the storage
    ''' field after insert without going through this setter, so PropertyChanged is not raised for
    ''' it then.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralPadMapsID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)> _
    Public Property CentralPadMapsID() As Integer
        Get
            Return Me._CentralPadMapsID
        End Get
        Set(ByVal value As Integer)
            ' Equal integers skip the events entirely, so reassigning an unchanged value does
            ' nothing.
            If ((Me._CentralPadMapsID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._CentralPadMapsID = value
                Me.SendPropertyChanged("CentralPadMapsID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="Int NOT NULL")> _
    Public Property UserID() As Integer
        Get
            Return Me._UserID
        End Get
        Set(ByVal value As Integer)
            If ((Me._UserID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientFileName", DbType:="VarChar(100)")> _
    Public Property ClientFileName() As String
        Get
            Return Me._ClientFileName
        End Get
        Set(ByVal value As String)
            ' The comparison is ordinal and case-sensitive, so Nothing and an empty string differ,
            ' as do "a" and "A".
            If (String.Equals(Me._ClientFileName, value) = false) Then
                Me.SendPropertyChanging
                Me._ClientFileName = value
                Me.SendPropertyChanged("ClientFileName")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ID", DbType:="Int NOT NULL")> _
    Public Property ID() As Integer
        Get
            Return Me._ID
        End Get
        Set(ByVal value As Integer)
            If ((Me._ID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._ID = value
                Me.SendPropertyChanged("ID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_pad_ID", DbType:="Int NOT NULL")> _
    Public Property pad_ID() As Integer
        Get
            Return Me._pad_ID
        End Get
        Set(ByVal value As Integer)
            If ((Me._pad_ID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._pad_ID = value
                Me.SendPropertyChanged("pad_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' VarBinary(MAX) with UpdateCheck.Never keeps this column out of the optimistic concurrency
    ''' check, so only the checked columns decide whether an update conflicts.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_padShape", DbType:="VarBinary(MAX)", UpdateCheck:=UpdateCheck.Never)> _
    Public Property padShape() As System.Data.Linq.Binary
        Get
            Return Me._padShape
        End Get
        Set(ByVal value As System.Data.Linq.Binary)
            ' Object.Equals returns True for two Nothing values and otherwise uses Binary's
            ' content-based Equals, so reassigning identical bytes raises no events.
            If (Object.Equals(Me._padShape, value) = false) Then
                Me.SendPropertyChanging
                Me._padShape = value
                Me.SendPropertyChanged("padShape")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_arabShp", DbType:="VarBinary(MAX)", UpdateCheck:=UpdateCheck.Never)> _
    Public Property arabShp() As System.Data.Linq.Binary
        Get
            Return Me._arabShp
        End Get
        Set(ByVal value As System.Data.Linq.Binary)
            If (Object.Equals(Me._arabShp, value) = false) Then
                Me.SendPropertyChanging
                Me._arabShp = value
                Me.SendPropertyChanged("arabShp")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateModified", DbType:="DateTime")> _
    Public Property DateModified() As System.Nullable(Of Date)
        Get
            Return Me._DateModified
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            ' Under Nullable Equals, going from Nothing to any date is a change, but the same
            ' ticks with a different Kind are not.
            If (Me._DateModified.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._DateModified = value
                Me.SendPropertyChanged("DateModified")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UniqueRefLocal", DbType:="UniqueIdentifier")> _
    Public Property UniqueRefLocal() As System.Nullable(Of System.Guid)
        Get
            Return Me._UniqueRefLocal
        End Get
        Set(ByVal value As System.Nullable(Of System.Guid))
            If (Me._UniqueRefLocal.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._UniqueRefLocal = value
                Me.SendPropertyChanged("UniqueRefLocal")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IsActive", DbType:="Bit NOT NULL")> _
    Public Property IsActive() As Boolean
        Get
            Return Me._IsActive
        End Get
        Set(ByVal value As Boolean)
            If ((Me._IsActive = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._IsActive = value
                Me.SendPropertyChanged("IsActive")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientFileNameGUID", DbType:="VarChar(100)")> _
    Public Property ClientFileNameGUID() As String
        Get
            Return Me._ClientFileNameGUID
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._ClientFileNameGUID, value) = false) Then
                Me.SendPropertyChanging
                Me._ClientFileNameGUID = value
                Me.SendPropertyChanged("ClientFileNameGUID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' SQL Server cannot compare Text columns with =, and UpdateCheck.Never keeps this column and
    ''' arabShpWKT out of the concurrency WHERE clause.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_padShapeWKT", DbType:="Text", UpdateCheck:=UpdateCheck.Never)> _
    Public Property padShapeWKT() As String
        Get
            Return Me._padShapeWKT
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._padShapeWKT, value) = false) Then
                Me.SendPropertyChanging
                Me._padShapeWKT = value
                Me.SendPropertyChanged("padShapeWKT")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_arabShpWKT", DbType:="Text", UpdateCheck:=UpdateCheck.Never)> _
    Public Property arabShpWKT() As String
        Get
            Return Me._arabShpWKT
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._arabShpWKT, value) = false) Then
                Me.SendPropertyChanging
                Me._arabShpWKT = value
                Me.SendPropertyChanged("arabShpWKT")
            End If
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Every setter invokes this before its field changes; it is Overridable for subclasses.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Not (Me.PropertyChangingEvent) Is Nothing) _
                    = true) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Runs after the store, so handlers that read the property see the new value.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Not (Me.PropertyChangedEvent) Is Nothing) _
                    = true) Then
            ' Each call allocates fresh args naming the changed property, unlike the shared
            ' empty-name args used for PropertyChanging.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
