''' <summary>
''' Entity mapped to dbo.Recommendation: an adviser's recommendation, parent of its blends, actual
''' blends and evaluations, which join it on UserID and RecommendationID.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.Recommendation")>  _
Partial Public Class Recommendation
    Implements Global.System.ComponentModel.INotifyPropertyChanging, Global.System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Shared name-less args reused by every PropertyChanging raise of the class.
    ''' </summary>
    Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    Private _CentralRecommendationID As Integer

    Private _UserID As Integer

    Private _RecommendationID As Integer

    Private _AdviserID As Integer

    Private _RecommendationName As String

    Private _DateCreated As System.Nullable(Of Date)

    Private _DateModified As System.Nullable(Of Date)

    ''' <summary>
    ''' Parent adviser, joined on UserID and AdviserID. While it holds a value, both of those key
    ''' setters throw.
    ''' </summary>
    Private _Adviser As Global.System.Data.Linq.EntityRef(Of Adviser)

    ''' <summary>
    ''' The three child sets all join this row on UserID and RecommendationID.
    ''' </summary>
    Private _RecommendationBlends As Global.System.Data.Linq.EntitySet(Of RecommendationBlend)

    Private _RecommendationBlendActuals As Global.System.Data.Linq.EntitySet(Of RecommendationBlendActual)

    Private _RecommendationEvaluations As Global.System.Data.Linq.EntitySet(Of RecommendationEvaluation)

    Public Sub New()
        MyBase.New
        ' Each set gets its own attach and detach callbacks, so adding a row sets that row's
        ' Recommendation to this instance and removing it sets Recommendation to Nothing.
        Me._RecommendationBlends = New Global.System.Data.Linq.EntitySet(Of RecommendationBlend)(AddressOf Me.attach_RecommendationBlends, AddressOf Me.detach_RecommendationBlends)
        Me._RecommendationBlendActuals = New Global.System.Data.Linq.EntitySet(Of RecommendationBlendActual)(AddressOf Me.attach_RecommendationBlendActuals, AddressOf Me.detach_RecommendationBlendActuals)
        Me._RecommendationEvaluations = New Global.System.Data.Linq.EntitySet(Of RecommendationEvaluation)(AddressOf Me.attach_RecommendationEvaluations, AddressOf Me.detach_RecommendationEvaluations)
        ' The default EntityRef has no loaded or assigned value, so UserID and AdviserID stay
        ' freely settable until an Adviser is set or loaded.
        Me._Adviser = CType(Nothing, Global.System.Data.Linq.EntityRef(Of Adviser))
    End Sub

    ''' <summary>
    ''' Identity primary key. The database generates it, and AutoSync.OnInsert writes it back into
    ''' _CentralRecommendationID after insert.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralRecommendationID", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property CentralRecommendationID() As Integer
        Get
            Return Me._CentralRecommendationID
        End Get
        Set
            If ((Me._CentralRecommendationID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._CentralRecommendationID = value
                Me.SendPropertyChanged("CentralRecommendationID")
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
                ' Only the Adviser reference guards this key. Child rows already in the three sets
                ' keep the UserID they hold.
                If (Me._Adviser.HasLoadedOrAssignedValue) Then
                    Throw New Global.System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RecommendationID", DbType:="Int NOT NULL")>  _
    Public Property RecommendationID() As Integer
        Get
            Return Me._RecommendationID
        End Get
        Set
            ' No guard here: RecommendationID is ThisKey only on the child sets, not part of a
            ' foreign key this row holds. Loaded children are left as they are.
            If ((Me._RecommendationID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._RecommendationID = value
                Me.SendPropertyChanged("RecommendationID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdviserID", DbType:="Int NOT NULL")>  _
    Public Property AdviserID() As Integer
        Get
            Return Me._AdviserID
        End Get
        Set
            If ((Me._AdviserID = value)  _
                        = false) Then
                ' AdviserID and UserID together point at the adviser, so a value in that reference
                ' blocks the change; assign Adviser instead.
                If (Me._Adviser.HasLoadedOrAssignedValue) Then
                    Throw New Global.System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._AdviserID = value
                Me.SendPropertyChanged("AdviserID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The mapping marks the column non-null, but the setter itself accepts Nothing. The equality
    ''' test treats two Nothing values as equal.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RecommendationName", DbType:="VarChar(100) NOT NULL", CanBeNull:=false)>  _
    Public Property RecommendationName() As String
        Get
            Return Me._RecommendationName
        End Get
        Set
            If (String.Equals(Me._RecommendationName, value) = false) Then
                Me.SendPropertyChanging
                Me._RecommendationName = value
                Me.SendPropertyChanged("RecommendationName")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateCreated", DbType:="DateTime")>  _
    Public Property DateCreated() As System.Nullable(Of Date)
        Get
            Return Me._DateCreated
        End Get
        Set
            ' Nothing and a date compare unequal, so the first assignment always raises both
            ' events.
            If (Me._DateCreated.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._DateCreated = value
                Me.SendPropertyChanged("DateCreated")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateModified", DbType:="DateTime")>  _
    Public Property DateModified() As System.Nullable(Of Date)
        Get
            Return Me._DateModified
        End Get
        Set
            ' Nothing in this class stamps this date; it only changes when a caller assigns it.
            If (Me._DateModified.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._DateModified = value
                Me.SendPropertyChanged("DateModified")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Recommendation_RecommendationBlend", Storage:="_RecommendationBlends", ThisKey:="UserID,RecommendationID", OtherKey:="UserID,RecommendationID")>  _
    Public Property RecommendationBlends() As Global.System.Data.Linq.EntitySet(Of RecommendationBlend)
        Get
            Return Me._RecommendationBlends
        End Get
        Set
            ' Assign swaps the set's contents, keeping the constructor's callbacks, so each row
            ' added or removed gets its Recommendation back reference updated.
            Me._RecommendationBlends.Assign(value)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Recommendation_RecommendationBlendActual", Storage:="_RecommendationBlendActuals", ThisKey:="UserID,RecommendationID", OtherKey:="UserID,RecommendationID")>  _
    Public Property RecommendationBlendActuals() As Global.System.Data.Linq.EntitySet(Of RecommendationBlendActual)
        Get
            Return Me._RecommendationBlendActuals
        End Get
        Set
            ' Same as RecommendationBlends: the existing set object stays and only its contents
            ' change.
            Me._RecommendationBlendActuals.Assign(value)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Recommendation_RecommendationEvaluation", Storage:="_RecommendationEvaluations", ThisKey:="UserID,RecommendationID", OtherKey:="UserID,RecommendationID")>  _
    Public Property RecommendationEvaluations() As Global.System.Data.Linq.EntitySet(Of RecommendationEvaluation)
        Get
            Return Me._RecommendationEvaluations
        End Get
        Set
            Me._RecommendationEvaluations.Assign(value)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Adviser_Recommendation", Storage:="_Adviser", ThisKey:="UserID,AdviserID", OtherKey:="UserID,AdviserID", IsForeignKey:=true)>  _
    Public Property Adviser() As Adviser
        Get
            Return Me._Adviser.Entity
        End Get
        Set
            Dim previousValue As Adviser = Me._Adviser.Entity
            ' The block also runs on a reference that was never loaded or assigned, even for an
            ' equal value. Assigning Nothing to a new instance marks the reference assigned and
            ' sets both keys to 0.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._Adviser.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    ' Clearing first means that when the old adviser's set runs its detach logic
                    ' and sets Adviser back to Nothing, the equality test finds nothing to change.
                    Me._Adviser.Entity = Nothing
                    previousValue.Recommendations.Remove(Me)
                End If
                Me._Adviser.Entity = value
                If (Not (value) Is Nothing) Then
                    ' Adding this row to the new adviser's collection; if that set's attach
                    ' assigns Adviser = Me, the value is already stored and the equality test
                    ' stops it.
                    value.Recommendations.Add(Me)
                    ' Direct field writes, because the UserID and AdviserID setters would throw
                    ' now that the reference holds a value. No notification is raised for these
                    ' keys.
                    Me._UserID = value.UserID
                    Me._AdviserID = value.AdviserID
                Else
                    Me._UserID = Nothing
                    Me._AdviserID = Nothing
                End If
                Me.SendPropertyChanged("Adviser")
            End If
        End Set
    End Property

    Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        ' PropertyChangingEvent is VB's hidden delegate field for the event and is Nothing with no
        ' handlers attached.
        If ((Me.PropertyChangingEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        ' A new args object per call carries the name of the changed property.
        If ((Me.PropertyChangedEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub

    Private Sub attach_RecommendationBlends(ByVal entity As RecommendationBlend)
        ' Raises changing on this parent before the blend's Recommendation is pointed at this
        ' instance.
        Me.SendPropertyChanging
        entity.Recommendation = Me
    End Sub

    Private Sub detach_RecommendationBlends(ByVal entity As RecommendationBlend)
        Me.SendPropertyChanging
        ' Runs when a blend leaves the set and clears its back reference.
        entity.Recommendation = Nothing
    End Sub

    Private Sub attach_RecommendationBlendActuals(ByVal entity As RecommendationBlendActual)
        Me.SendPropertyChanging
        ' Same as the blend callback, for actual blends added to RecommendationBlendActuals.
        entity.Recommendation = Me
    End Sub

    Private Sub detach_RecommendationBlendActuals(ByVal entity As RecommendationBlendActual)
        Me.SendPropertyChanging
        entity.Recommendation = Nothing
    End Sub

    Private Sub attach_RecommendationEvaluations(ByVal entity As RecommendationEvaluation)
        Me.SendPropertyChanging
        ' Same pattern for evaluations: changing on this parent, then the evaluation's
        ' Recommendation is set to this instance.
        entity.Recommendation = Me
    End Sub

    Private Sub detach_RecommendationEvaluations(ByVal entity As RecommendationEvaluation)
        Me.SendPropertyChanging
        ' Clears the evaluation's back reference when it leaves RecommendationEvaluations.
        entity.Recommendation = Nothing
    End Sub
End Class
