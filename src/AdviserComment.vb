Imports System
Imports System.Data
Imports System.Xml.Linq
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Collections.Generic
Imports System.ComponentModel

<Table(Name:="dbo.AdviserComment")>
Partial Public Class AdviserComment
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    ''' <summary>
    ''' One shared, nameless PropertyChanging argument reused by all instances; see
    ''' SendPropertyChanging.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    ''' <summary>
    ''' Primary key supplied by the caller: unlike the other two entity classes, this column has no
    ''' IDENTITY and is not database-generated, so a unique value must be set before insert.
    ''' </summary>
    Private _CentralAdviserCommentID As Integer

    Private _UserID As Integer

    Private _AdviserCommentID As Integer

    Private _AdviserID As Integer

    Private _AdviserCommentName As String

    Private _Category As String

    Private _Comment As String

    Private _UniqueRefLocal As Guid

    Private _DateCreated As Date

    Private _DateModified As Date

    Private _UpdateVer As Binary

    Private _Favourite As Boolean

    ''' <summary>
    ''' Reference to the owning Adviser, matched on the pair UserID and AdviserID; its
    ''' HasLoadedOrAssignedValue flag decides whether those two key setters may run.
    ''' </summary>
    Private _Adviser As EntityRef(Of Adviser)

    Public Sub New()
        MyBase.New()
        ' Starts the reference empty, so HasLoadedOrAssignedValue is False until the Adviser
        ' property is set or the parent is loaded.
        Me._Adviser = CType(Nothing, EntityRef(Of Adviser))
    End Sub

    <Column(Storage:="_CentralAdviserCommentID", DbType:="Int NOT NULL", IsPrimaryKey:=True, UpdateCheck:=UpdateCheck.Never)>
    Public Property CentralAdviserCommentID() As Integer
        Get
            Return Me._CentralAdviserCommentID
        End Get
        Set(ByVal value As Integer)
            If (Me._CentralAdviserCommentID = value) = False Then
                Me.SendPropertyChanging()
                Me._CentralAdviserCommentID = value
                Me.SendPropertyChanged("CentralAdviserCommentID")
            End If
        End Set
    End Property

    <Column(Storage:="_UserID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>
    Public Property UserID() As Integer
        Get
            Return Me._UserID
        End Get
        Set(ByVal value As Integer)
            If (Me._UserID = value) = False Then
                ' While an Adviser is attached, the key belongs to the association; changing
                ' UserID alone would leave the key pointing at a different row than the in-memory
                ' parent, so it throws. Reassign Adviser instead. Setting the current value again
                ' never reaches this check.
                If Me._Adviser.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging()
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property

    <Column(Storage:="_AdviserCommentID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>
    Public Property AdviserCommentID() As Integer
        Get
            Return Me._AdviserCommentID
        End Get
        Set(ByVal value As Integer)
            If (Me._AdviserCommentID = value) = False Then
                Me.SendPropertyChanging()
                Me._AdviserCommentID = value
                Me.SendPropertyChanged("AdviserCommentID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Second half of the composite key to Adviser, guarded the same way as UserID.
    ''' </summary>
    <Column(Storage:="_AdviserID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>
    Public Property AdviserID() As Integer
        Get
            Return Me._AdviserID
        End Get
        Set(ByVal value As Integer)
            If (Me._AdviserID = value) = False Then
                If Me._Adviser.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging()
                Me._AdviserID = value
                Me.SendPropertyChanged("AdviserID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nothing here checks length or Nothing; the NOT NULL VarChar(50) column is where those limits
    ''' apply, when changes are submitted.
    ''' </summary>
    <Column(Storage:="_AdviserCommentName", DbType:="VarChar(50) NOT NULL", CanBeNull:=False, UpdateCheck:=UpdateCheck.Never)>
    Public Property AdviserCommentName() As String
        Get
            Return Me._AdviserCommentName
        End Get
        Set(ByVal value As String)
            ' The shared String.Equals accepts Nothing on either side and compares ordinally, so a
            ' change of letter case alone still counts as a change.
            If String.Equals(Me._AdviserCommentName, value) = False Then
                Me.SendPropertyChanging()
                Me._AdviserCommentName = value
                Me.SendPropertyChanged("AdviserCommentName")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same handling as AdviserCommentName, with a ten-character column.
    ''' </summary>
    <Column(Storage:="_Category", DbType:="VarChar(10) NOT NULL", CanBeNull:=False, UpdateCheck:=UpdateCheck.Never)>
    Public Property Category() As String
        Get
            Return Me._Category
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._Category, value) = False Then
                Me.SendPropertyChanging()
                Me._Category = value
                Me.SendPropertyChanged("Category")
            End If
        End Set
    End Property

    <Column(Storage:="_Comment", DbType:="Text NOT NULL", CanBeNull:=False, UpdateCheck:=UpdateCheck.Never)>
    Public Property Comment() As String
        Get
            Return Me._Comment
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._Comment, value) = False Then
                Me.SendPropertyChanging()
                Me._Comment = value
                Me.SendPropertyChanged("Comment")
            End If
        End Set
    End Property

    <Column(Storage:="_UniqueRefLocal", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=UpdateCheck.Never)>
    Public Property UniqueRefLocal() As Guid
        Get
            Return Me._UniqueRefLocal
        End Get
        Set(ByVal value As Guid)
            If (Me._UniqueRefLocal = value) = False Then
                Me.SendPropertyChanging()
                Me._UniqueRefLocal = value
                Me.SendPropertyChanged("UniqueRefLocal")
            End If
        End Set
    End Property

    <Column(Storage:="_DateCreated", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)>
    Public Property DateCreated() As Date
        Get
            Return Me._DateCreated
        End Get
        Set(ByVal value As Date)
            If (Me._DateCreated = value) = False Then
                Me.SendPropertyChanging()
                Me._DateCreated = value
                Me.SendPropertyChanged("DateCreated")
            End If
        End Set
    End Property

    <Column(Storage:="_DateModified", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)>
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

    <Column(Storage:="_UpdateVer", AutoSync:=AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=False, IsDbGenerated:=True, IsVersion:=True, UpdateCheck:=UpdateCheck.Never)>
    Public Property UpdateVer() As Binary
        Get
            Return Me._UpdateVer
        End Get
        Set(ByVal value As Binary)
            If Object.Equals(Me._UpdateVer, value) = False Then
                Me.SendPropertyChanging()
                Me._UpdateVer = value
                Me.SendPropertyChanged("UpdateVer")
            End If
        End Set
    End Property

    <Column(Storage:="_Favourite", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>
    Public Property Favourite() As Boolean
        Get
            Return Me._Favourite
        End Get
        Set(ByVal value As Boolean)
            If (Me._Favourite = value) = False Then
                Me.SendPropertyChanging()
                Me._Favourite = value
                Me.SendPropertyChanged("Favourite")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Child side of the link: ThisKey and OtherKey pair this entity's UserID and AdviserID with
    ''' the Adviser's, and the parent holds its children in AdviserComments, which the setter below
    ''' keeps in step.
    ''' </summary>
    <Association(Name:="Adviser_AdviserComment", Storage:="_Adviser", ThisKey:="UserID,AdviserID", OtherKey:="UserID,AdviserID", IsForeignKey:=True)>
    Public Property Adviser() As Adviser
        Get
            Return Me._Adviser.Entity
        End Get
        Set(ByVal value As Adviser)
            Dim previousValue As Adviser = Me._Adviser.Entity
            ' Runs when the adviser differs, or when nothing was ever loaded or assigned. On a new
            ' comment, assigning Nothing still enters, marks the reference as assigned and zeroes
            ' the keys. After that, setting UserID to, say, 5 throws.
            If (Object.Equals(previousValue, value) = False) OrElse (Me._Adviser.HasLoadedOrAssignedValue = False) Then
                Me.SendPropertyChanging()
                If (previousValue Is Nothing) = False Then
                    ' The reference is cleared before the old parent's collection is changed, so
                    ' during that Remove this comment no longer points at the old parent.
                    Me._Adviser.Entity = Nothing
                    previousValue.AdviserComments.Remove(Me)
                End If
                Me._Adviser.Entity = value
                If (value Is Nothing) = False Then
                    ' Adding to the new parent's collection keeps both sides of the link
                    ' consistent in memory before any submit.
                    value.AdviserComments.Add(Me)
                    ' Key fields are written directly: the UserID and AdviserID setters would
                    ' throw, because the reference now has an assigned value, and would raise
                    ' extra events. Example: an adviser with UserID 3 and AdviserID 12 leaves this
                    ' comment keyed 3, 12.
                    Me._UserID = value.UserID
                    Me._AdviserID = value.AdviserID
                Else
                    ' Detaching sets both keys to 0, the Integer default.
                    Me._UserID = CType(Nothing, Integer)
                    Me._AdviserID = CType(Nothing, Integer)
                End If
                ' Only one PropertyChanged, for Adviser, is raised; the key changes made above
                ' produce no events of their own.
                Me.SendPropertyChanged("Adviser")
            End If
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        ' The empty name gives listeners no hint which property is about to change.
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
End Class
