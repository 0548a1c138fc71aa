' Maps each row of the dbo.SeasonYear table to a LINQ to SQL entity that reports edits through
' INotifyPropertyChanging and INotifyPropertyChanged. Each column setter compares the new value
' with the stored one. Only when they differ does it raise PropertyChanging, store the value, and
' then raise PropertyChanged with the property name. The constructor wires the ManagementZones
' collection to attach and detach handlers, which keep each child's SeasonYear back-reference
' pointing at this row. Conflicts on update are detected through the database-generated UpdateVer
' rowversion.
Imports System
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel

<Table(Name:="dbo.SeasonYear")> Public Partial Class SeasonYear
    Inherits Object
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    ''' <summary>
    ''' One shared argument object serves every PropertyChanging event. Its empty property name
    ''' tells listeners only that some member is about to change, which is enough for the
    ''' DataContext change tracker to snapshot the original values before the first edit.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    Private _CentralSeasonYearID As Integer

    Private _UserID As Integer

    Private _SeasonYearID As Integer

    Private _GrowingYear As Integer

    Private _SeasonID As Integer

    Private _UpdateVer As System.Data.Linq.Binary

    Private _IsActive As Boolean

    Private _ManagementZones As EntitySet(Of ManagementZone)



#Region "Extensibility Method Definitions"
    Partial Private Sub OnLoaded()
    End Sub
    Partial Private Sub OnValidate(ByVal action As ChangeAction)
    End Sub
    Partial Private Sub OnCreated()
    End Sub
#End Region

    Public Sub New()
        MyBase.New()
        ' The set is created before OnCreated runs, so a partial implementation of that hook can
        ' already use it. Every add or remove on the set passes through the two handlers given
        ' here.
        Me._ManagementZones = New EntitySet(Of ManagementZone)(AddressOf attach_ManagementZones, AddressOf detach_ManagementZones)
        OnCreated()
    End Sub

#Region "Database Column Mapping"

    ''' <summary>
    ''' This is the identity primary key, and the database assigns it. AutoSync.OnInsert copies the
    ''' generated number back into this object after the insert is submitted. A new, unsaved row
    ''' therefore holds 0 unless code sets it.
    ''' </summary>
    <Column(Storage:="_CentralSeasonYearID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True, UpdateCheck:=UpdateCheck.Never)> _
    Public Property CentralSeasonYearID() As Integer
        Get
            Return Me._CentralSeasonYearID
        End Get
        Set(ByVal value As Integer)
            ' When the values are equal the setter raises nothing. Writing 5 over 5 therefore
            ' leaves the entity unmarked in the change tracker.
            If ((Me._CentralSeasonYearID = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._CentralSeasonYearID = value
                Me.SendPropertyChanged("CentralSeasonYearID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' UpdateCheck.Never keeps this column out of the original-value comparison made on update. The
    ''' other integer columns here use the same setting.
    ''' </summary>
    <Column(Storage:="_UserID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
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

    <Column(Storage:="_SeasonYearID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property SeasonYearID() As Integer
        Get
            Return Me._SeasonYearID
        End Get
        Set(ByVal value As Integer)
            If ((Me._SeasonYearID = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._SeasonYearID = value
                Me.SendPropertyChanged("SeasonYearID")
            End If
        End Set
    End Property

    <Column(Storage:="_GrowingYear", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property GrowingYear() As Integer
        Get
            Return Me._GrowingYear
        End Get
        Set(ByVal value As Integer)
            If ((Me._GrowingYear = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._GrowingYear = value
                Me.SendPropertyChanged("GrowingYear")
            End If
        End Set
    End Property

    <Column(Storage:="_SeasonID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property SeasonID() As Integer
        Get
            Return Me._SeasonID
        End Get
        Set(ByVal value As Integer)
            If ((Me._SeasonID = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._SeasonID = value
                Me.SendPropertyChanged("SeasonID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Table has a Timestamp type Column for concurrency control. Check dbml file for column name. It can vary depending on the column name used. 
    ''' </summary>
    <Column(Storage:="_UpdateVer", AutoSync:=AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=false, IsDbGenerated:=True, IsVersion:=True, UpdateCheck:=UpdateCheck.Never)> _
    Public Property UpdateVer() As Binary
        Get
            Return Me._UpdateVer
        End Get
        Set(ByVal value As Binary)
            ' Object.Equals copes with Nothing on either side, and Binary compares its byte
            ' contents. As a result, a version refreshed to the same bytes raises no events.
            If (Object.Equals(Me._UpdateVer, value) = false) Then
                Me.SendPropertyChanging()
                Me._UpdateVer = value
                Me.SendPropertyChanged("UpdateVer")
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
                        = false) Then
                Me.SendPropertyChanging()
                Me._IsActive = value
                Me.SendPropertyChanged("IsActive")
            End If
        End Set
    End Property

#End Region

    ''' <summary>
    ''' ThisKey and OtherKey pair columns by position, so SeasonYearID joins SeasonYearID and UserID
    ''' joins UserID. The join does not use CentralSeasonYearID. Reordering only one list would join
    ''' the wrong columns.
    ''' </summary>
    <Association(Name:="SeasonYear_ManagementZone", Storage:="_ManagementZones", ThisKey:="SeasonYearID,UserID", OtherKey:="SeasonYearID,UserID")> _
    Public Property ManagementZones() As EntitySet(Of ManagementZone)
        Get
            Return Me._ManagementZones
        End Get
        Set(ByVal value As EntitySet(Of ManagementZone))
            ' Assign replaces the contents of the existing set rather than the set itself. This
            ' means the attach and detach handlers wired in the constructor still run for the
            ' entities it adds and removes.
            Me._ManagementZones.Assign(value)
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        ' Testing the hidden PropertyChangingEvent field skips raising when nothing is subscribed.
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub

    Private Sub attach_ManagementZones(ByVal entity As ManagementZone)
        ' This row is reported as changing before the child's back-reference is set to Me, so the
        ' tracker records the parent as well as the child.
        Me.SendPropertyChanging()
        entity.SeasonYear = Me
    End Sub

    Private Sub detach_ManagementZones(ByVal entity As ManagementZone)
        ' This mirrors attach: notify first, then clear the child's back-reference to Nothing.
        Me.SendPropertyChanging()
        entity.SeasonYear = Nothing
    End Sub
End Class
