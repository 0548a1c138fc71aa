' Maps each row of the dbo.TimingComment table to a LINQ to SQL entity with change notification.
' Every column setter follows the same steps: compare with the stored value, and only if it
' differs raise PropertyChanging, store the value, and raise PropertyChanged with the name. There
' are two child collections, AdviserTimingComments and RecommendationBlends. Both join on UserID
' and TimingCommentID, and both are wired so that adding or removing a child sets or clears its
' TimingComment back-reference. The identity key CentralTimingCommentID and the rowversion
' UpdateVer are filled by the database and read back after submit.
Imports System
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel

<Table(Name:="dbo.TimingComment")> Public Partial Class TimingComment
    Inherits Object
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    ''' <summary>
    ''' A single shared argument object with an empty property name is reused for every
    ''' PropertyChanging event. The change tracker only needs to know that this entity is about to
    ''' change, not which member.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    Private _CentralTimingCommentID As Integer

    Private _UserID As Integer

    Private _TimingCommentID As Integer

    Private _AdviserID As Integer

    Private _Abbreviation As String

    Private _TimingCommentName As String

    Private _ReportSequence As Integer

    Private _UniqueRefLocal As Guid

    Private _DateCreated As Date

    Private _DateModified As Date

    Private _UpdateVer As System.Data.Linq.Binary

    Private _AdviserTimingComments As EntitySet(Of AdviserTimingComment)

    Private _RecommendationBlends As EntitySet(Of RecommendationBlend)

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
        ' Both sets must exist before OnCreated runs. Each set gets its own attach and detach
        ' pair, so children of either type keep their back-reference in step with membership.
        Me._AdviserTimingComments = New EntitySet(Of AdviserTimingComment)(AddressOf attach_AdviserTimingComments, AddressOf detach_AdviserTimingComments)
        Me._RecommendationBlends = New EntitySet(Of RecommendationBlend)(AddressOf attach_RecommendationBlends, AddressOf detach_RecommendationBlends)
        OnCreated()
    End Sub

#Region "Database Column Mapping"

    ''' <summary>
    ''' The database generates this identity primary key. AutoSync.OnInsert writes the generated
    ''' value back after an insert is submitted, and until then a new object keeps whatever value
    ''' code gave it, 0 by default.
    ''' </summary>
    <Column(Storage:="_CentralTimingCommentID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True, UpdateCheck:=UpdateCheck.Never)> _
    Public Property CentralTimingCommentID() As Integer
        Get
            Return Me._CentralTimingCommentID
        End Get
        Set(ByVal value As Integer)
            ' When the new value is the same as the old one, no events are raised. Assigning 12
            ' when the field already holds 12 therefore does not mark the entity as modified.
            If ((Me._CentralTimingCommentID = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._CentralTimingCommentID = value
                Me.SendPropertyChanged("CentralTimingCommentID")
            End If
        End Set
    End Property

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

    ''' <summary>
    ''' This column is separate from the identity key. Together with UserID, in that order, it forms
    ''' the pair that both child associations join on.
    ''' </summary>
    <Column(Storage:="_TimingCommentID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property TimingCommentID() As Integer
        Get
            Return Me._TimingCommentID
        End Get
        Set(ByVal value As Integer)
            If ((Me._TimingCommentID = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._TimingCommentID = value
                Me.SendPropertyChanged("TimingCommentID")
            End If
        End Set
    End Property

    <Column(Storage:="_AdviserID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property AdviserID() As Integer
        Get
            Return Me._AdviserID
        End Get
        Set(ByVal value As Integer)
            If ((Me._AdviserID = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._AdviserID = value
                Me.SendPropertyChanged("AdviserID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter enforces neither the 10-character limit nor the non-null rule from the mapping.
    ''' It stores whatever string it receives, including Nothing.
    ''' </summary>
    <Column(Storage:="_Abbreviation", DbType:="VarChar(10) NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)> _
    Public Property Abbreviation() As String
        Get
            Return Me._Abbreviation
        End Get
        Set(ByVal value As String)
            ' The shared String.Equals treats two Nothing values as equal and compares ordinally,
            ' so it is case-sensitive. Changing "ab" to "AB" counts as a change and raises both
            ' events.
            If (String.Equals(Me._Abbreviation, value) = false) Then
                Me.SendPropertyChanging()
                Me._Abbreviation = value
                Me.SendPropertyChanged("Abbreviation")
            End If
        End Set
    End Property

    <Column(Storage:="_TimingCommentName", DbType:="VarChar(100) NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)> _
    Public Property TimingCommentName() As String
        Get
            Return Me._TimingCommentName
        End Get
        Set(ByVal value As String)
            ' The same ordinal guard applies here. The 100-character limit in the mapping is also
            ' not checked by the setter.
            If (String.Equals(Me._TimingCommentName, value) = false) Then
                Me.SendPropertyChanging()
                Me._TimingCommentName = value
                Me.SendPropertyChanged("TimingCommentName")
            End If
        End Set
    End Property

    <Column(Storage:="_ReportSequence", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property ReportSequence() As Integer
        Get
            Return Me._ReportSequence
        End Get
        Set(ByVal value As Integer)
            If ((Me._ReportSequence = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._ReportSequence = value
                Me.SendPropertyChanged("ReportSequence")
            End If
        End Set
    End Property

    <Column(Storage:="_UniqueRefLocal", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property UniqueRefLocal() As Guid
        Get
            Return Me._UniqueRefLocal
        End Get
        Set(ByVal value As Guid)
            ' Guid equality compares all of the value. Assigning an identical Guid taken from
            ' another source is a no-op.
            If ((Me._UniqueRefLocal = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._UniqueRefLocal = value
                Me.SendPropertyChanged("UniqueRefLocal")
            End If
        End Set
    End Property

    <Column(Storage:="_DateCreated", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property DateCreated() As Date
        Get
            Return Me._DateCreated
        End Get
        Set(ByVal value As Date)
            ' Date equality compares the full value including the time of day. Two values on the
            ' same day one second apart are different and raise both events.
            If ((Me._DateCreated = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._DateCreated = value
                Me.SendPropertyChanged("DateCreated")
            End If
        End Set
    End Property

    <Column(Storage:="_DateModified", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property DateModified() As Date
        Get
            Return Me._DateModified
        End Get
        Set(ByVal value As Date)
            If ((Me._DateModified = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._DateModified = value
                Me.SendPropertyChanged("DateModified")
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
            ' Object.Equals handles Nothing on either side and compares the bytes of the version.
            ' A refresh that returns identical bytes leaves the entity untouched.
            If (Object.Equals(Me._UpdateVer, value) = false) Then
                Me.SendPropertyChanging()
                Me._UpdateVer = value
                Me.SendPropertyChanged("UpdateVer")
            End If
        End Set
    End Property

#End Region

    ''' <summary>
    ''' The columns in ThisKey and OtherKey pair up by position, UserID with UserID and
    ''' TimingCommentID with TimingCommentID. Changing the order in only one list would mismatch the
    ''' join.
    ''' </summary>
    <Association(Name:="TimingComment_AdviserTimingComment", Storage:="_AdviserTimingComments", ThisKey:="UserID,TimingCommentID", OtherKey:="UserID,TimingCommentID")> _
    Public Property AdviserTimingComments() As EntitySet(Of AdviserTimingComment)
        Get
            Return Me._AdviserTimingComments
        End Get
        Set(ByVal value As EntitySet(Of AdviserTimingComment))
            ' Assign fills the existing set instead of replacing it. This keeps the handlers wired
            ' in the constructor in effect for the entities added and removed.
            Me._AdviserTimingComments.Assign(value)
        End Set
    End Property

    ''' <summary>
    ''' This association uses the same two-column key as AdviserTimingComments, so both child types
    ''' attach on identical values.
    ''' </summary>
    <Association(Name:="TimingComment_RecommendationBlend", Storage:="_RecommendationBlends", ThisKey:="UserID,TimingCommentID", OtherKey:="UserID,TimingCommentID")> _
    Public Property RecommendationBlends() As EntitySet(Of RecommendationBlend)
        Get
            Return Me._RecommendationBlends
        End Get
        Set(ByVal value As EntitySet(Of RecommendationBlend))
            Me._RecommendationBlends.Assign(value)
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        ' The event is raised only when at least one handler is subscribed. The shared empty-name
        ' argument is passed each time.
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            ' A fresh argument object carries the actual property name, so bound listeners can
            ' tell which member changed.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub

    Private Sub attach_AdviserTimingComments(ByVal entity As AdviserTimingComment)
        ' This row is reported as changing first so the tracker records it. The child's
        ' TimingComment back-reference is then set to this row.
        Me.SendPropertyChanging()
        entity.TimingComment = Me
    End Sub

    Private Sub detach_AdviserTimingComments(ByVal entity As AdviserTimingComment)
        Me.SendPropertyChanging()
        ' Detaching also notifies first, then clears the child's back-reference to Nothing.
        entity.TimingComment = Nothing
    End Sub

    Private Sub attach_RecommendationBlends(ByVal entity As RecommendationBlend)
        ' The RecommendationBlend child gets the same treatment: notify, then point its
        ' TimingComment property at this row.
        Me.SendPropertyChanging()
        entity.TimingComment = Me
    End Sub

    Private Sub detach_RecommendationBlends(ByVal entity As RecommendationBlend)
        ' This mirrors the attach handler above by clearing the RecommendationBlend's
        ' back-reference.
        Me.SendPropertyChanging()
        entity.TimingComment = Nothing
    End Sub
End Class
