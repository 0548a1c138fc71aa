' Maps one row of dbo.RecommendationBlendActual for LINQ to SQL, with the same column pattern as
' RecommendationBlend but a single parent reference, Recommendation, no child collection and no
' Sugar_CropCycleID column. Column setters ignore values equal to the current one and wrap each
' write in PropertyChanging and PropertyChanged, so a DataContext can track edits. The
' Recommendation setter moves this row between parents' RecommendationBlendActuals collections and
' copies UserID and RecommendationID from the parent. After that, those two key setters throw
' while the reference is loaded or assigned.
Imports System.Data.Linq.Mapping
Imports System.Data.Linq
Imports System.ComponentModel

''' <summary>
''' LINQ to SQL reads and writes the Storage fields named in the attributes directly when it loads
''' rows, so materialization does not run the setters or raise their events.
''' </summary>
<Table(Name:="dbo.RecommendationBlendActual")> _
Public Class RecommendationBlendActual
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    #Region "Private fields for all columns"
    Private _CentralRecommendationBlendActualID As Integer '_CentralRecommendationBlendActualID
    ''' <summary>
    ''' _UserID and _RecommendationID together form the key to the parent Recommendation, and the
    ''' Recommendation setter writes both directly.
    ''' </summary>
    Private _UserID As Integer '_UserID
    Private _RecommendationBlendActualID As Integer '_RecommendationBlendActualID
    Private _RecommendationID As Integer '_RecommendationID
    Private _FPDBlendID As Nullable(Of Integer) '_FPDBlendID
    ''' <summary>
    ''' OtherBlendID and TimingCommentID are plain columns in this class: no association locks them,
    ''' so their setters never throw.
    ''' </summary>
    Private _OtherBlendID As Nullable(Of Integer) '_OtherBlendID
    Private _ApplicationCommentID As Integer '_ApplicationCommentID
    Private _TimingCommentID As Integer '_TimingCommentID
    Private _FPDApplicationTypeID As Integer '_FPDApplicationTypeID
    Private _Sequence As Integer '_Sequence
    Private _UpdateVer As System.Data.Linq.Binary '_UpdateVer
    #End Region

    #Region "Private fields for all relationships"
    ''' <summary>
    ''' This field holds the parent loaded on demand or assigned, and its HasLoadedOrAssignedValue
    ''' decides whether UserID and RecommendationID may still be changed.
    ''' </summary>
    Private _Recommendation As EntityRef(Of Recommendation)
    #End Region

    #Region "Event slots for table"
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    #End Region
    ''' <summary>
    ''' This shared args object has an empty property name and is reused for every changing
    ''' notification, so listeners are not told which column is about to change.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Public Sub New()
        MyBase.New
        ' Resetting the EntityRef structure leaves it with no entity and nothing loaded or
        ' assigned, so the key setters accept values until a parent is set.
        Me._Recommendation = Nothing
    End Sub

    #Region "All mapped column definitions"
    ''' <summary>
    ''' This is a database identity primary key that is copied back into the field after an insert;
    ''' before SubmitChanges it holds whatever was set, which is 0 by default.
    ''' </summary>
    <Column(Storage:="_CentralRecommendationBlendActualID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True, UpdateCheck:=UpdateCheck.Never)> _
    Public Property CentralRecommendationBlendActualID() As Integer
        Get
            Return Me._CentralRecommendationBlendActualID
        End Get
        Set(ByVal value As Integer)
            ' A write of the current value is ignored, so it raises no events and does not mark
            ' the row as changed.
            If ((Me._CentralRecommendationBlendActualID = value)  _
                        = False) Then
                Me.SendPropertyChanging
                Me._CentralRecommendationBlendActualID = value
                Me.SendPropertyChanged("CentralRecommendationBlendActualID")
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
                ' Only the Recommendation reference can lock UserID here, because it is the only
                ' association this class maps.
                If Me._Recommendation.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property

    <Column(Storage:="_RecommendationBlendActualID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property RecommendationBlendActualID() As Integer
        Get
            Return Me._RecommendationBlendActualID
        End Get
        Set(ByVal value As Integer)
            If ((Me._RecommendationBlendActualID = value)  _
                        = False) Then
                Me.SendPropertyChanging
                Me._RecommendationBlendActualID = value
                Me.SendPropertyChanged("RecommendationBlendActualID")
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
                ' The setter throws while Recommendation is loaded or assigned, which keeps this
                ' key equal to the referenced parent's RecommendationID.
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
            ' Nullable.Equals counts two empty values as equal, so writing Nothing over Nothing is
            ' ignored, while Nothing versus 3 is a change.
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
            ' There is no reference check here, because no OtherBlend association exists in this
            ' class.
            If (Me._OtherBlendID.Equals(value) = False) Then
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
    ''' IsVersion makes this rowversion the value compared on update and delete, and it is the only
    ''' check because every other column has UpdateCheck.Never. AutoSync.Always reloads it after
    ''' each insert and update.
    ''' </summary>
    <Column(Storage:="_UpdateVer", AutoSync:=AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=false, IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)> _
    Public Property UpdateVer() As System.Data.Linq.Binary
        Get
            Return Me._UpdateVer
        End Get
        Set(ByVal value As System.Data.Linq.Binary)
            ' Binary instances holding the same bytes compare equal, so the same version bytes are
            ' not reported as a change.
            If (System.Object.Equals(Me._UpdateVer, value) = false) Then
                Me.SendPropertyChanging
                Me._UpdateVer = value
                Me.SendPropertyChanged("UpdateVer")
            End If
        End Set
    End Property
    #End Region

    #Region "All mapped parent relationships"
    <Association(Name:="Recommendation_RecommendationBlendActual", Storage:="_Recommendation", ThisKey:="UserID,RecommendationID", OtherKey:="UserID,RecommendationID", IsForeignKey:=true)> _
    Public Property Recommendation() As Recommendation
        Get
            Return Me._Recommendation.Entity
        End Get
        Set(ByVal value As Recommendation)
            Dim previousValue As Recommendation = Me._Recommendation.Entity
            ' The setter also proceeds when the reference was never loaded or assigned, so
            ' assigning Nothing to an untouched reference marks it assigned and from then on locks
            ' the key setters.
            If ((System.Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._Recommendation.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                ' This side is cleared before the row leaves the old parent's collection, so a
                ' callback that sets this property to Nothing finds no change and returns.
                If (Not (previousValue) Is Nothing) Then
                    Me._Recommendation.Entity = Nothing
                    previousValue.RecommendationBlendActuals.Remove(Me)
                End If
                Me._Recommendation.Entity = value
                If (Not (value) Is Nothing) Then
                    value.RecommendationBlendActuals.Add(Me)
                    ' The keys are written to the fields directly, bypassing the locked setters.
                    ' For example, a parent with UserID 4 and RecommendationID 30 gives _UserID 4
                    ' and _RecommendationID 30, with no PropertyChanged for either column.
                    Me._UserID = value.UserID
                    Me._RecommendationID = value.RecommendationID
                Else
                    ' Nothing stored in an Integer field becomes 0, so removing the parent leaves
                    ' both keys at 0.
                    Me._UserID = Nothing
                    Me._RecommendationID = Nothing
                End If
                Me.SendPropertyChanged("Recommendation")
            End If
        End Set
    End Property
    #End Region

    ''' <summary>
    ''' The method is Overridable, so a subclass can alter the notification. The check tests the
    ''' event's hidden backing field, which is Nothing when nobody has subscribed.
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
            ' Each call creates new args that carry the changed property's name, unlike the shared
            ' changing args.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
