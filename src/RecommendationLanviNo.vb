''' <summary>
''' Entity mapped to dbo.RecommendationLanviNo, parent of the paddocks that join it on UserID and
''' RecommendationLanviNoID.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.RecommendationLanviNo")>  _
Partial Public Class RecommendationLanviNo
    Implements Global.System.ComponentModel.INotifyPropertyChanging, Global.System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Every change raises this one shared PropertyChangingEventArgs, whose property name is empty,
    ''' so PropertyChanging handlers learn only that the entity is about to change, not which member
    ''' will change.
    ''' </summary>
    Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    ''' <summary>
    ''' Backs the database-generated key. AutoSync.OnInsert makes LINQ to SQL copy the new identity
    ''' value back into this field after an insert.
    ''' </summary>
    Private _CentralRecommendationLanviNoID As Integer

    Private _UserID As Integer

    Private _RecommendationLanviNoID As Integer

    ''' <summary>
    ''' Holds the child paddock rows, matched on the pair UserID and RecommendationLanviNoID rather
    ''' than on the identity key.
    ''' </summary>
    Private _RecommendationLanviNoPaddocks As Global.System.Data.Linq.EntitySet(Of RecommendationLanviNoPaddock)

    Public Sub New()
        MyBase.New
        ' The set calls these two callbacks whenever a paddock is added or removed, so each
        ' paddock's reference back to its parent stays in step with the collection.
        Me._RecommendationLanviNoPaddocks = New Global.System.Data.Linq.EntitySet(Of RecommendationLanviNoPaddock)(AddressOf Me.attach_RecommendationLanviNoPaddocks, AddressOf Me.detach_RecommendationLanviNoPaddocks)
    End Sub

    ''' <summary>
    ''' IsDbGenerated marks this column as generated, so LINQ to SQL leaves it out of the INSERT,
    ''' and any value set beforehand is replaced by the server's.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralRecommendationLanviNoID", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property CentralRecommendationLanviNoID() As Integer
        Get
            Return Me._CentralRecommendationLanviNoID
        End Get
        Set
            ' Assigning the value the property already has returns early, so no event fires and
            ' the change tracker records no edit.
            If ((Me._CentralRecommendationLanviNoID = value)  _
                        = false) Then
                ' PropertyChanging must be raised before the field is written, because LINQ to
                ' SQL's change tracker takes its copy of the original values when it handles that
                ' event.
                Me.SendPropertyChanging
                Me._CentralRecommendationLanviNoID = value
                Me.SendPropertyChanged("CentralRecommendationLanviNoID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="Int NOT NULL")>  _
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

    ''' <summary>
    ''' Together with UserID, this forms the composite key that the paddock association joins on.
    ''' Changing either one changes which paddock rows belong to this parent.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RecommendationLanviNoID", DbType:="Int NOT NULL")>  _
    Public Property RecommendationLanviNoID() As Integer
        Get
            Return Me._RecommendationLanviNoID
        End Get
        Set
            If ((Me._RecommendationLanviNoID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._RecommendationLanviNoID = value
                Me.SendPropertyChanged("RecommendationLanviNoID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="RecommendationLanviNo_RecommendationLanviNoPaddock", Storage:="_RecommendationLanviNoPaddocks", ThisKey:="UserID,RecommendationLanviNoID", OtherKey:="UserID,RecommendationLanviNoID")>  _
    Public Property RecommendationLanviNoPaddocks() As Global.System.Data.Linq.EntitySet(Of RecommendationLanviNoPaddock)
        Get
            Return Me._RecommendationLanviNoPaddocks
        End Get
        Set
            ' Assign replaces the contents of the existing set instead of swapping in the caller's
            ' object, so the attach and detach callbacks still run for each item.
            Me._RecommendationLanviNoPaddocks.Assign(value)
        End Set
    End Property

    Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        ' PropertyChangingEvent is the backing delegate of the event and is Nothing while nobody
        ' has subscribed, so the event is raised only when at least one handler exists.
        If ((Me.PropertyChangingEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Me.PropertyChangedEvent Is Nothing)  _
                    = false) Then
            ' Unlike the changing event, a new args object is built on each call, so handlers
            ' receive the name of the property that changed.
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub

    Private Sub attach_RecommendationLanviNoPaddocks(ByVal entity As RecommendationLanviNoPaddock)
        ' The parent announces a change before the paddock's reference to it is set, which lets
        ' the tracker see the relationship change on this side too.
        Me.SendPropertyChanging
        entity.RecommendationLanviNo = Me
    End Sub

    Private Sub detach_RecommendationLanviNoPaddocks(ByVal entity As RecommendationLanviNoPaddock)
        Me.SendPropertyChanging
        ' Clearing the reference takes the removed paddock's link to this parent away, keeping
        ' both sides of the relationship consistent.
        entity.RecommendationLanviNo = Nothing
    End Sub
End Class
