' Maps one row of dbo.BPAM_CropPrice to an object for LINQ to SQL, and reports each field edit
' through PropertyChanging before the write and PropertyChanged after it, so a DataContext can
' track changes. A setter that receives the value it already holds raises no events. The
' CropTypeID foreign key and the BPAM_CropPrice_Master reference are kept in step: the association
' setter updates both sides and copies the key, while the key setter refuses changes once the
' reference is loaded or assigned.
Imports System.Data.Linq.Mapping
Imports System.Data.Linq
Imports System.ComponentModel

<Table(Name:="dbo.BPAM_CropPrice")> _
Public Class BPAM_CropPrice
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' One shared args object with an empty property name serves every PropertyChanging event, so
    ''' nothing is allocated per change, but listeners cannot tell from it which property is about
    ''' to change.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _CentralCropPriceID As Integer

    Private _CropTypeID As Integer

    Private _Price As Decimal

    Private _IsActive As Boolean

    Private _DateModified As Date

    Private _ModifiedByUserID As System.Nullable(Of Integer)

    ''' <summary>
    ''' Holds the master row once it is loaded or assigned; in its default state nothing is loaded
    ''' or assigned yet.
    ''' </summary>
    Private _BPAM_CropPrice_Master As EntityRef(Of BPAM_CropPrice_Master)

    Public Sub New()
        MyBase.New()
        ' Resetting to the default leaves HasLoadedOrAssignedValue False, so CropTypeID can be set
        ' freely until the master is touched.
        Me._BPAM_CropPrice_Master = CType(Nothing, EntityRef(Of BPAM_CropPrice_Master))
    End Sub

    ''' <summary>
    ''' The database fills this identity key, and AutoSync.OnInsert reads it back into the object
    ''' after an insert.
    ''' </summary>
    <Column(Storage:="_CentralCropPriceID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
    Public Property CentralCropPriceID() As Integer
        Get
            Return Me._CentralCropPriceID
        End Get
        Set(ByVal value As Integer)
            ' Comparing first means that assigning the same value raises no events and does not
            ' mark the row as changed.
            If ((Me._CentralCropPriceID = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._CentralCropPriceID = value
                Me.SendPropertyChanged("CentralCropPriceID")
            End If
        End Set
    End Property

    <Column(Storage:="_CropTypeID", DbType:="Int NOT NULL")> _
    Public Property CropTypeID() As Integer
        Get
            Return Me._CropTypeID
        End Get
        Set(ByVal value As Integer)
            If ((Me._CropTypeID = value) _
                        = False) Then
                ' Once the master is loaded or assigned, the key belongs to the association and
                ' must be changed through BPAM_CropPrice_Master, otherwise this throws.
                If Me._BPAM_CropPrice_Master.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging()
                Me._CropTypeID = value
                Me.SendPropertyChanged("CropTypeID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal(10,2) holds up to eight digits before the point and two after, so the largest value
    ''' is 99999999.99.
    ''' </summary>
    <Column(Storage:="_Price", DbType:="Decimal(10,2) NOT NULL")> _
    Public Property Price() As Decimal
        Get
            Return Me._Price
        End Get
        Set(ByVal value As Decimal)
            If (Me._Price = value) = False Then
                Me.SendPropertyChanging()
                Me._Price = value
                Me.SendPropertyChanged("Price")
            End If
        End Set
    End Property

    <Column(Storage:="_IsActive", DbType:="Bit NOT NULL")> _
    Public Property IsActive() As Boolean
        Get
            Return Me._IsActive
        End Get
        Set(ByVal value As Boolean)
            If ((Me._IsActive = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._IsActive = value
                Me.SendPropertyChanged("IsActive")
            End If
        End Set
    End Property

    <Column(Storage:="_DateModified", DbType:="DateTime NOT NULL")> _
    Public Property DateModified() As Date
        Get
            Return Me._DateModified
        End Get
        Set(ByVal value As Date)
            If (Me._DateModified = value) = False Then
                Me.SendPropertyChanging()
                Me._DateModified = value
                Me.SendPropertyChanged("DateModified")
            End If
        End Set
    End Property

    <Column(Storage:="_ModifiedByUserID", DbType:="Int")> _
    Public Property ModifiedByUserID() As System.Nullable(Of Integer)
        Get
            Return Me._ModifiedByUserID
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            ' Equals treats Nothing against Nothing as unchanged, but Nothing against 0 as a
            ' change.
            If (Me._ModifiedByUserID.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._ModifiedByUserID = value
                Me.SendPropertyChanged("ModifiedByUserID")
            End If
        End Set
    End Property

    <Association(Name:="BPAM_CropPrice_Master_BPAM_CropPrice", Storage:="_BPAM_CropPrice_Master", ThisKey:="CropTypeID", OtherKey:="CropTypeID", IsForeignKey:=True)> _
    Public Property BPAM_CropPrice_Master() As BPAM_CropPrice_Master
        Get
            Return Me._BPAM_CropPrice_Master.Entity
        End Get
        Set(ByVal value As BPAM_CropPrice_Master)
            Dim previousValue As BPAM_CropPrice_Master = Me._BPAM_CropPrice_Master.Entity
            ' The setter also runs when nothing has been loaded yet, so assigning Nothing to a
            ' fresh object still counts as an assignment and raises events.
            If ((Object.Equals(previousValue, value) = False) _
                        OrElse (Me._BPAM_CropPrice_Master.HasLoadedOrAssignedValue = False)) Then
                Me.SendPropertyChanging()
                ' The reference is cleared before this row leaves the old master's
                ' BPAM_CropPrices, so neither side still points at the other.
                If (Not (previousValue) Is Nothing) Then
                    Me._BPAM_CropPrice_Master.Entity = Nothing
                    previousValue.BPAM_CropPrices.Remove(Me)
                End If
                Me._BPAM_CropPrice_Master.Entity = value
                If (Not (value) Is Nothing) Then
                    value.BPAM_CropPrices.Add(Me)
                    ' The key is written to the field directly because the CropTypeID setter would
                    ' throw now that a reference is assigned; for example, a master with
                    ' CropTypeID 7 sets _CropTypeID to 7 without a separate CropTypeID event.
                    Me._CropTypeID = value.CropTypeID
                Else
                    ' Clearing the reference resets the key to 0.
                    Me._CropTypeID = CType(Nothing, Integer)
                End If
                Me.SendPropertyChanged("BPAM_CropPrice_Master")
            End If
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' The event is raised only when a handler is attached, so an unobserved object does no event
    ''' work.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Not (Me.PropertyChangingEvent) Is Nothing) _
                    = True) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the changing event, each call builds fresh args that carry the property name.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Not (Me.PropertyChangedEvent) Is Nothing) _
                    = True) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
