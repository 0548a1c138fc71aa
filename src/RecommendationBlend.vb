' Maps one row of dbo.RecommendationBlend to an object for LINQ to SQL, and keeps its key columns
' consistent with three parent references and one child collection. Each column setter ignores a
' value equal to the current one, raises PropertyChanging before the write and PropertyChanged
' after it, and that is how a DataContext's change tracker learns of edits. The parent setters
' (Recommendation, TimingComment, OtherBlend) move this row between the parents'
' RecommendationBlends collections and copy the parent's key values into the foreign key fields.
' Once a parent reference is loaded or assigned, the matching foreign key setters refuse changes.
' Children in RecommendationBlendRates get their back reference through attach and detach
' callbacks wired in the constructor.
Imports System.Data.Linq.Mapping
Imports System.Data.Linq
Imports System.ComponentModel

''' <summary>
''' The Column and Association attributes below name Storage fields, and LINQ to SQL reads and
''' writes those fields directly when it materializes rows, so loading from the database does not
''' run these setters.
''' </summary>
<Table(Name:="dbo.RecommendationBlend")> _
Public Class RecommendationBlend
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    #Region "Private fields for all columns"
    Private _CentralRecommendationBlendID As Integer '_CentralRecommendationBlendID
    ''' <summary>
    ''' UserID is part of all three composite parent keys and of the key shared with
    ''' RecommendationBlendRates, so each parent setter overwrites it.
    ''' </summary>
    Private _UserID As Integer '_UserID
    ''' <summary>
    ''' Together with _UserID, this forms the key that RecommendationBlendRate rows are joined on.
    ''' </summary>
    Private _RecommendationBlendID As Integer '_RecommendationBlendID
    Private _RecommendationID As Integer '_RecommendationID
    Private _FPDBlendID As Nullable(Of Integer) '_FPDBlendID
    Private _OtherBlendID As Nullable(Of Integer) '_OtherBlendID
    Private _ApplicationCommentID As Integer '_ApplicationCommentID
    Private _TimingCommentID As Integer '_TimingCommentID
    Private _FPDApplicationTypeID As Integer '_FPDApplicationTypeID
    Private _Sequence As Integer '_Sequence
    ''' <summary>
    ''' Holds the row version bytes that the database generates; see UpdateVer.
    ''' </summary>
    Private _UpdateVer As System.Data.Linq.Binary '_UpdateVer
    Private _Sugar_CropCycleID As Nullable(Of Integer) '_Sugar_CropCycleID
    #End Region

    #Region "Private fields for all relationships"
    ''' <summary>
    ''' The constructor creates this set once, and the property setter only refills it, so the
    ''' attach and detach callbacks bound to this instance stay in place.
    ''' </summary>
    Private _RecommendationBlendRates As EntitySet(Of RecommendationBlendRate)
    ''' <summary>
    ''' Each EntityRef holds a parent that is loaded on demand or assigned, and its
    ''' HasLoadedOrAssignedValue is what the foreign key setters test before allowing a key change.
    ''' </summary>
    Private _Recommendation As EntityRef(Of Recommendation)
    Private _TimingComment As EntityRef(Of TimingComment)
    Private _OtherBlend As EntityRef(Of OtherBlend)
    #End Region

    #Region "Event slots for table"
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    #End Region
    ''' <summary>
    ''' One shared args object with an empty property name serves every PropertyChanging
    ''' notification, so listeners learn only that some value of this row is about to change, not
    ''' which one.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Public Sub New()
        MyBase.New
        ' The callbacks run when a RecommendationBlendRate is added to or removed from the set, so
        ' each child's RecommendationBlend reference stays in step with its membership.
        Me._RecommendationBlendRates = New EntitySet(Of RecommendationBlendRate)(AddressOf Me.attach_RecommendationBlendRates, AddressOf Me.detach_RecommendationBlendRates)
        ' Assigning Nothing to an EntityRef structure resets it to its default, with no entity and
        ' HasLoadedOrAssignedValue False, so the key columns stay settable until a parent is
        ' loaded or assigned.
        Me._Recommendation = Nothing
        Me._TimingComment = Nothing
        Me._OtherBlend = Nothing
    End Sub

    #Region "All mapped column definitions"
    ''' <summary>
    ''' This is an identity primary key. AutoSync.OnInsert copies the generated value back into the
    ''' field after an insert, so a new object holds whatever was set (0 by default) until
    ''' SubmitChanges runs.
    ''' </summary>
    <Column(Storage:="_CentralRecommendationBlendID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True, UpdateCheck:=UpdateCheck.Never)> _
    Public Property CentralRecommendationBlendID() As Integer
        Get
            Return Me._CentralRecommendationBlendID
        End Get
        Set(ByVal value As Integer)
            ' The equality guard stops a repeated write of the same value from raising events, so
            ' the row is not reported as changed.
            If ((Me._CentralRecommendationBlendID = value)  _
                        = False) Then
                Me.SendPropertyChanging
                Me._CentralRecommendationBlendID = value
                Me.SendPropertyChanged("CentralRecommendationBlendID")
            End If
        End Set
    End Property

    <Column(Storage:="_UserID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property UserID() As Integer
        Get
            Return Me._UserID
        End Get
        Set(ByVal value As Integer)
            If ((Me._UserID = value)  _
                        = False) Then
                ' UserID belongs to all three parent keys, so it is locked as soon as any one of
                ' those references holds a loaded or assigned entity; once that happens, the value
                ' only changes through a parent setter.
                If ((Me._Recommendation.HasLoadedOrAssignedValue  _
                            OrElse Me._TimingComment.HasLoadedOrAssignedValue)  _
                            OrElse Me._OtherBlend.HasLoadedOrAssignedValue) Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property

    <Column(Storage:="_RecommendationBlendID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property RecommendationBlendID() As Integer
        Get
            Return Me._RecommendationBlendID
        End Get
        Set(ByVal value As Integer)
            If ((Me._RecommendationBlendID = value)  _
                        = False) Then
                Me.SendPropertyChanging
                Me._RecommendationBlendID = value
                Me.SendPropertyChanged("RecommendationBlendID")
            End If
        End Set
    End Property

    <Column(Storage:="_RecommendationID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property RecommendationID() As Integer
        Get
            Return Me._RecommendationID
        End Get
        Set(ByVal value As Integer)
            If ((Me._RecommendationID = value)  _
                        = False) Then
                ' The setter throws while Recommendation is loaded or assigned, so this key cannot
                ' drift away from the referenced entity.
                If Me._Recommendation.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._RecommendationID = value
                Me.SendPropertyChanged("RecommendationID")
            End If
        End Set
    End Property

    <Column(Storage:="_FPDBlendID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)> _
    Public Property FPDBlendID() As Nullable(Of Integer)
        Get
            Return Me._FPDBlendID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            ' Nullable.Equals treats two empty values as equal, so writing Nothing over Nothing
            ' raises no events, while Nothing versus 5 counts as a change.
            If (Me._FPDBlendID.Equals(value) = False) Then
                Me.SendPropertyChanging
                Me._FPDBlendID = value
                Me.SendPropertyChanged("FPDBlendID")
            End If
        End Set
    End Property

    <Column(Storage:="_OtherBlendID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)> _
    Public Property OtherBlendID() As Nullable(Of Integer)
        Get
            Return Me._OtherBlendID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            If (Me._OtherBlendID.Equals(value) = False) Then
                ' The OtherBlend reference locks this key in the same way that Recommendation
                ' locks RecommendationID.
                If Me._OtherBlend.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._OtherBlendID = value
                Me.SendPropertyChanged("OtherBlendID")
            End If
        End Set
    End Property

    <Column(Storage:="_ApplicationCommentID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property ApplicationCommentID() As Integer
        Get
            Return Me._ApplicationCommentID
        End Get
        Set(ByVal value As Integer)
            If ((Me._ApplicationCommentID = value)  _
                        = False) Then
                Me.SendPropertyChanging
                Me._ApplicationCommentID = value
                Me.SendPropertyChanged("ApplicationCommentID")
            End If
        End Set
    End Property

    <Column(Storage:="_TimingCommentID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property TimingCommentID() As Integer
        Get
            Return Me._TimingCommentID
        End Get
        Set(ByVal value As Integer)
            If ((Me._TimingCommentID = value)  _
                        = False) Then
                ' This key is part of the TimingComment association, so the setter throws while
                ' that reference is loaded or assigned.
                If Me._TimingComment.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._TimingCommentID = value
                Me.SendPropertyChanged("TimingCommentID")
            End If
        End Set
    End Property

    <Column(Storage:="_FPDApplicationTypeID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property FPDApplicationTypeID() As Integer
        Get
            Return Me._FPDApplicationTypeID
        End Get
        Set(ByVal value As Integer)
            If ((Me._FPDApplicationTypeID = value)  _
                        = False) Then
                Me.SendPropertyChanging
                Me._FPDApplicationTypeID = value
                Me.SendPropertyChanged("FPDApplicationTypeID")
            End If
        End Set
    End Property

    <Column(Storage:="_Sequence", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property Sequence() As Integer
        Get
            Return Me._Sequence
        End Get
        Set(ByVal value As Integer)
            If ((Me._Sequence = value)  _
                        = False) Then
                Me.SendPropertyChanging
                Me._Sequence = value
                Me.SendPropertyChanged("Sequence")
            End If
        End Set
    End Property

    ''' <summary>
    ''' IsVersion makes LINQ to SQL compare this rowversion when it updates or deletes the row.
    ''' Every other column has UpdateCheck.Never, so this is the only concurrency check.
    ''' AutoSync.Always reloads the value after each insert and update.
    ''' </summary>
    <Column(Storage:="_UpdateVer", AutoSync:=AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=false, IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)> _
    Public Property UpdateVer() As System.Data.Linq.Binary
        Get
            Return Me._UpdateVer
        End Get
        Set(ByVal value As System.Data.Linq.Binary)
            ' Object.Equals compares the Binary contents, so two instances holding the same bytes
            ' count as no change.
            If (System.Object.Equals(Me._UpdateVer, value) = false) Then
                Me.SendPropertyChanging
                Me._UpdateVer = value
                Me.SendPropertyChanged("UpdateVer")
            End If
        End Set
    End Property

    <Column(Storage:="_Sugar_CropCycleID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)> _
    Public Property Sugar_CropCycleID() As Nullable(Of Integer)
        Get
            Return Me._Sugar_CropCycleID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            If (Me._Sugar_CropCycleID.Equals(value) = False) Then
                Me.SendPropertyChanging
                Me._Sugar_CropCycleID = value
                Me.SendPropertyChanged("Sugar_CropCycleID")
            End If
        End Set
    End Property
    #End Region

    #Region "All mapped parent relationships"
    ''' <summary>
    ''' The child collection is joined on the pair RecommendationBlendID and UserID. The setter
    ''' copies the given items into the existing EntitySet with Assign instead of replacing the set,
    ''' so the attach and detach callbacks still fire for each item.
    ''' </summary>
    <Association(Name:="RecommendationBlend_RecommendationBlendRate", Storage:="_RecommendationBlendRates", ThisKey:="RecommendationBlendID,UserID", OtherKey:="RecommendationBlendID,UserID")> _
    Public Property RecommendationBlendRates() As EntitySet(Of RecommendationBlendRate)
        Get
            Return Me._RecommendationBlendRates
        End Get
        Set(ByVal value As EntitySet(Of RecommendationBlendRate))
            Me._RecommendationBlendRates.Assign(value)
        End Set
    End Property

    <Association(Name:="Recommendation_RecommendationBlend", Storage:="_Recommendation", ThisKey:="UserID,RecommendationID", OtherKey:="UserID,RecommendationID", IsForeignKey:=true)> _
    Public Property Recommendation() As Recommendation
        Get
            Return Me._Recommendation.Entity
        End Get
        Set(ByVal value As Recommendation)
            Dim previousValue As Recommendation = Me._Recommendation.Entity
            ' The setter proceeds when the entity differs or when the reference was never loaded
            ' or assigned, so assigning Nothing to an untouched reference still marks it as
            ' assigned and locks its keys.
            If ((System.Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._Recommendation.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                ' This side is cleared before the row is removed from the old parent's collection,
                ' so if that removal calls back into this setter with Nothing, the setter finds no
                ' change and returns.
                If (Not (previousValue) Is Nothing) Then
                    Me._Recommendation.Entity = Nothing
                    previousValue.RecommendationBlends.Remove(Me)
                End If
                Me._Recommendation.Entity = value
                If (Not (value) Is Nothing) Then
                    value.RecommendationBlends.Add(Me)
                    ' The keys are copied straight into the fields, which bypasses the column
                    ' setters and their exceptions. For example, a Recommendation with UserID 7
                    ' and RecommendationID 12 leaves _UserID at 7 and _RecommendationID at 12, and
                    ' no PropertyChanged is raised for those two columns.
                    Me._UserID = value.UserID
                    Me._RecommendationID = value.RecommendationID
                Else
                    ' Nothing assigned to an Integer field stores 0, so clearing the parent leaves
                    ' both key fields at 0.
                    Me._UserID = Nothing
                    Me._RecommendationID = Nothing
                End If
                Me.SendPropertyChanged("Recommendation")
            End If
        End Set
    End Property

    <Association(Name:="TimingComment_RecommendationBlend", Storage:="_TimingComment", ThisKey:="UserID,TimingCommentID", OtherKey:="UserID,TimingCommentID", IsForeignKey:=true)> _
    Public Property TimingComment() As TimingComment
        Get
            Return Me._TimingComment.Entity
        End Get
        Set(ByVal value As TimingComment)
            Dim previousValue As TimingComment = Me._TimingComment.Entity
            If ((System.Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._TimingComment.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    Me._TimingComment.Entity = Nothing
                    previousValue.RecommendationBlends.Remove(Me)
                End If
                Me._TimingComment.Entity = value
                If (Not (value) Is Nothing) Then
                    value.RecommendationBlends.Add(Me)
                    ' UserID is shared across the associations, so assigning a TimingComment whose
                    ' UserID is 9 after a Recommendation with UserID 7 leaves _UserID at 9.
                    Me._UserID = value.UserID
                    Me._TimingCommentID = value.TimingCommentID
                Else
                    Me._UserID = Nothing
                    Me._TimingCommentID = Nothing
                End If
                Me.SendPropertyChanged("TimingComment")
            End If
        End Set
    End Property

    <Association(Name:="OtherBlend_RecommendationBlend", Storage:="_OtherBlend", ThisKey:="UserID,OtherBlendID", OtherKey:="UserID,OtherBlendID", IsForeignKey:=true)> _
    Public Property OtherBlend() As OtherBlend
        Get
            Return Me._OtherBlend.Entity
        End Get
        Set(ByVal value As OtherBlend)
            Dim previousValue As OtherBlend = Me._OtherBlend.Entity
            If ((System.Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._OtherBlend.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    Me._OtherBlend.Entity = Nothing
                    previousValue.RecommendationBlends.Remove(Me)
                End If
                Me._OtherBlend.Entity = value
                If (Not (value) Is Nothing) Then
                    value.RecommendationBlends.Add(Me)
                    Me._UserID = value.UserID
                    Me._OtherBlendID = value.OtherBlendID
                Else
                    ' _OtherBlendID is nullable, so clearing the parent empties it instead of
                    ' storing 0, while _UserID still becomes 0.
                    Me._UserID = Nothing
                    Me._OtherBlendID = Nothing
                End If
                Me.SendPropertyChanged("OtherBlend")
            End If
        End Set
    End Property
    #End Region

    ''' <summary>
    ''' The method is Overridable, so a subclass can change or suppress the notification. The check
    ''' reads the event's hidden backing field, which is Nothing while no handler is attached.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Me.PropertyChangingEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Me.PropertyChangedEvent Is Nothing)  _
                    = false) Then
            ' A new args object is created on each call because it carries the property name,
            ' unlike the shared changing args.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub

    #Region "Attach/Detach all entities"
    Private Sub attach_RecommendationBlendRates(ByVal entity As RecommendationBlendRate)
        ' Listeners are told this row is changing before the child's RecommendationBlend reference
        ' is pointed at it; that assignment runs the child's own association setter.
        Me.SendPropertyChanging
        entity.RecommendationBlend = Me
    End Sub

    Private Sub detach_RecommendationBlendRates(ByVal entity As RecommendationBlendRate)
        Me.SendPropertyChanging
        ' Clearing the child's reference unlinks it from this row when it leaves the collection.
        entity.RecommendationBlend = Nothing
    End Sub
    #End Region
End Class
