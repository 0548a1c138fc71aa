' Maps one row of dbo.BPAM_CropPrice_Manager for LINQ to SQL, with an identity key, trading-name
' and user ids, an active flag, a modification date and a nullable admin flag. Each setter
' compares the new value with the old one, raises PropertyChanging, writes the field and then
' raises PropertyChanged with the property name, so a change tracker sees every real edit and
' assignments of the same value stay silent. The class declares no associations, so TradingNameID
' and UserID are plain integers that nothing here checks against other rows.
Imports System.Data.Linq.Mapping
Imports System.Data.Linq
Imports System.ComponentModel

<Table(Name:="dbo.BPAM_CropPrice_Manager")> _
Public Class BPAM_CropPrice_Manager
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' One shared empty-name args object serves every PropertyChanging event, so no allocation
    ''' happens per change.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _CentralCropPriceManagerID As Integer

    Private _TradingNameID As Integer

    Private _UserID As Integer

    Private _IsActive As Boolean

    Private _DateModifed As Date

    Private _IsUserAdmin As System.Nullable(Of Boolean)

    ''' <summary>
    ''' Fields start at their defaults: 0 for the ids, False for IsActive, Date.MinValue for
    ''' DateModifed and Nothing for IsUserAdmin.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' The database generates this identity key, and AutoSync.OnInsert copies it back after an
    ''' insert.
    ''' </summary>
    <Column(Storage:="_CentralCropPriceManagerID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
    Public Property CentralCropPriceManagerID() As Integer
        Get
            Return Me._CentralCropPriceManagerID
        End Get
        Set(ByVal value As Integer)
            ' Assigning an equal value skips both events, so the row is not marked changed.
            If ((Me._CentralCropPriceManagerID = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._CentralCropPriceManagerID = value
                Me.SendPropertyChanged("CentralCropPriceManagerID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No association attribute exists here, so any integer is accepted in memory and only the
    ''' database can reject it.
    ''' </summary>
    <Column(Storage:="_TradingNameID", DbType:="Int NOT NULL")> _
    Public Property TradingNameID() As Integer
        Get
            Return Me._TradingNameID
        End Get
        Set(ByVal value As Integer)
            If ((Me._TradingNameID = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._TradingNameID = value
                Me.SendPropertyChanged("TradingNameID")
            End If
        End Set
    End Property

    <Column(Storage:="_UserID", DbType:="Int NOT NULL")> _
    Public Property UserID() As Integer
        Get
            Return Me._UserID
        End Get
        Set(ByVal value As Integer)
            If ((Me._UserID = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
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

    ''' <summary>
    ''' With no Name on the Column attribute, the member name is used, so the database column must
    ''' also be spelled DateModifed.
    ''' </summary>
    <Column(Storage:="_DateModifed", DbType:="DateTime NOT NULL")> _
    Public Property DateModifed() As Date
        Get
            Return Me._DateModifed
        End Get
        Set(ByVal value As Date)
            If (Me._DateModifed = value) = False Then
                Me.SendPropertyChanging()
                Me._DateModifed = value
                Me.SendPropertyChanged("DateModifed")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Has three states, True, False and Nothing for NULL, and Equals counts Nothing against
    ''' Nothing as no change.
    ''' </summary>
    <Column(Storage:="_IsUserAdmin", DbType:="Bit")> _
    Public Property IsUserAdmin() As System.Nullable(Of Boolean)
        Get
            Return Me._IsUserAdmin
        End Get
        Set(ByVal value As System.Nullable(Of Boolean))
            If (Me._IsUserAdmin.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._IsUserAdmin = value
                Me.SendPropertyChanged("IsUserAdmin")
            End If
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raises the event only when a handler is attached.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Not (Me.PropertyChangingEvent) Is Nothing) _
                    = True) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Sends fresh args carrying the name of the property that changed.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Not (Me.PropertyChangedEvent) Is Nothing) _
                    = True) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
