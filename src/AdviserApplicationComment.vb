Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

<Table(Name:="dbo.AdviserApplicationComment")>
Partial Public Class AdviserApplicationComment
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    ''' <summary>
    ''' Shared by every instance and reused for each PropertyChanging raise, so setters allocate
    ''' nothing before a change; the args carry an empty property name, so listeners learn that the
    ''' entity is about to change but not which property.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    ''' <summary>
    ''' Holds the identity key; the database assigns it on insert, so any value set beforehand is
    ''' not what gets stored.
    ''' </summary>
    Private _CentralAdviserApplicationCommentID As Integer

    Private _UserID As Integer

    Private _AdviserApplicationCommentID As Integer

    Private _ApplicationCommentID As Integer

    Private _DateCreated As Date

    Private _DateModified As Date

    Private _UpdateVer As Binary

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' IsDbGenerated keeps this column out of the INSERT, and AutoSync.OnInsert copies the new
    ''' identity back into the backing field after SubmitChanges.
    ''' </summary>
    <Column(Storage:="_CentralAdviserApplicationCommentID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True, UpdateCheck:=UpdateCheck.Never)>
    Public Property CentralAdviserApplicationCommentID() As Integer
        Get
            Return Me._CentralAdviserApplicationCommentID
        End Get
        Set(ByVal value As Integer)
            ' Every setter follows the same order. It skips when the value is unchanged, so
            ' assigning the same number raises no events and leaves the entity unmodified. It
            ' raises PropertyChanging before the write so a tracking DataContext can capture the
            ' old state. Then it writes and raises PropertyChanged with the name.
            If (Me._CentralAdviserApplicationCommentID = value) = False Then
                Me.SendPropertyChanging()
                Me._CentralAdviserApplicationCommentID = value
                Me.SendPropertyChanged("CentralAdviserApplicationCommentID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' A plain column here: no association is declared in this class, so nothing stops UserID from
    ''' changing after load.
    ''' </summary>
    <Column(Storage:="_UserID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>
    Public Property UserID() As Integer
        Get
            Return Me._UserID
        End Get
        Set(ByVal value As Integer)
            If (Me._UserID = value) = False Then
                Me.SendPropertyChanging()
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property

    <Column(Storage:="_AdviserApplicationCommentID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>
    Public Property AdviserApplicationCommentID() As Integer
        Get
            Return Me._AdviserApplicationCommentID
        End Get
        Set(ByVal value As Integer)
            If (Me._AdviserApplicationCommentID = value) = False Then
                Me.SendPropertyChanging()
                Me._AdviserApplicationCommentID = value
                Me.SendPropertyChanged("AdviserApplicationCommentID")
            End If
        End Set
    End Property

    <Column(Storage:="_ApplicationCommentID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>
    Public Property ApplicationCommentID() As Integer
        Get
            Return Me._ApplicationCommentID
        End Get
        Set(ByVal value As Integer)
            If (Me._ApplicationCommentID = value) = False Then
                Me.SendPropertyChanging()
                Me._ApplicationCommentID = value
                Me.SendPropertyChanged("ApplicationCommentID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Neither date is set by this class; callers must fill both before insert, since the default
    ''' Date value falls below the lowest value a SQL DateTime accepts.
    ''' </summary>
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

    ''' <summary>
    ''' Row version written by the database: IsVersion makes LINQ to SQL add it to the WHERE clause
    ''' of updates and deletes for optimistic concurrency, which is why every other column uses
    ''' UpdateCheck.Never, and AutoSync.Always reloads it after each insert and update.
    ''' </summary>
    <Column(Storage:="_UpdateVer", AutoSync:=AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=False, IsDbGenerated:=True, IsVersion:=True, UpdateCheck:=UpdateCheck.Never)>
    Public Property UpdateVer() As Binary
        Get
            Return Me._UpdateVer
        End Get
        Set(ByVal value As Binary)
            ' Object.Equals copes with Nothing on either side and, for Binary, compares the bytes
            ' rather than the reference.
            If Object.Equals(Me._UpdateVer, value) = False Then
                Me.SendPropertyChanging()
                Me._UpdateVer = value
                Me.SendPropertyChanged("UpdateVer")
            End If
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
    End Sub

    ''' <summary>
    ''' Unlike the changing args, a new PropertyChangedEventArgs is built per call because it
    ''' carries the property name.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
End Class
