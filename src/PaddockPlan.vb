' Maps one row of the dbo.PaddockPlan table to an object that LINQ to SQL can read, track and
' write back. Each column property keeps its value in the private field named by its Column
' attribute's Storage. Each setter raises PropertyChanging before the write and PropertyChanged
' after it, and does so only when the new value differs from the stored one. A DataContext
' listening to PropertyChanging can therefore mark the entity as modified before the field
' changes, while an unchanged assignment leaves it clean. Every column opts out of update checks,
' so concurrency rests on the rowversion column UpdateVer.
Option Strict On
Option Explicit On

Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel

<Table(Name:="dbo.PaddockPlan")> _
Public Class PaddockPlan
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    ''' <summary>
    ''' One shared instance with an empty property name is raised for every PropertyChanging, so
    ''' handlers get no hint of which column is about to change; PropertyChanged instead gets fresh
    ''' args carrying the name.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _CentralPaddockPlanID As Integer

    Private _UserID As Integer

    Private _PaddockPlanID As Integer

    Private _PaddockID As Integer

    Private _Comment As String

    Private _UniqueRefLocal As System.Guid

    Private _DateCreated As Date

    Private _DateModified As Date

    Private _UpdateVer As System.Data.Linq.Binary

    Private _SeasonYearID As Integer

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' CentralPaddockPlanID, not PaddockPlanID, is the primary key: the database assigns it as an
    ''' identity on insert and AutoSync.OnInsert copies it back afterwards, so an unsaved object
    ''' that was never assigned one holds 0.
    ''' </summary>
    <Column(Storage:="_CentralPaddockPlanID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True, UpdateCheck:=UpdateCheck.Never)> _
    Public Property CentralPaddockPlanID() As Integer
        Get
            Return Me._CentralPaddockPlanID
        End Get
        Set(ByVal value As Integer)
            ' Comparing first means assigning the current value, e.g. 5 over 5, raises neither
            ' event, so the change tracker never sees the column as touched.
            If ((Me._CentralPaddockPlanID = value) = False) Then
                Me.SendPropertyChanging()
                Me._CentralPaddockPlanID = value
                Me.SendPropertyChanged("CentralPaddockPlanID")
            End If
        End Set
    End Property

    <Column(Storage:="_UserID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property UserID() As Integer
        Get
            Return Me._UserID
        End Get
        Set(ByVal value As Integer)
            If ((Me._UserID = value) = False) Then
                Me.SendPropertyChanging()
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property

    <Column(Storage:="_PaddockPlanID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property PaddockPlanID() As Integer
        Get
            Return Me._PaddockPlanID
        End Get
        Set(ByVal value As Integer)
            If ((Me._PaddockPlanID = value) = False) Then
                Me.SendPropertyChanging()
                Me._PaddockPlanID = value
                Me.SendPropertyChanged("PaddockPlanID")
            End If
        End Set
    End Property

    <Column(Storage:="_PaddockID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property PaddockID() As Integer
        Get
            Return Me._PaddockID
        End Get
        Set(ByVal value As Integer)
            If ((Me._PaddockID = value) = False) Then
                Me.SendPropertyChanging()
                Me._PaddockID = value
                Me.SendPropertyChanged("PaddockID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The column is declared NOT NULL with CanBeNull False, yet the setter accepts Nothing and
    ''' checks no length, so supplying a real string before the row is written rests with the
    ''' caller.
    ''' </summary>
    <Column(Storage:="_Comment", DbType:="Text NOT NULL", CanBeNull:=False, UpdateCheck:=UpdateCheck.Never)> _
    Public Property Comment() As String
        Get
            Return Me._Comment
        End Get
        Set(ByVal value As String)
            ' Shared String.Equals accepts Nothing on either side and compares ordinally and
            ' case-sensitively, so "abc" replaced by "ABC" counts as a change.
            If (String.Equals(Me._Comment, value) = False) Then
                Me.SendPropertyChanging()
                Me._Comment = value
                Me.SendPropertyChanged("Comment")
            End If
        End Set
    End Property

    <Column(Storage:="_UniqueRefLocal", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property UniqueRefLocal() As System.Guid
        Get
            Return Me._UniqueRefLocal
        End Get
        Set(ByVal value As System.Guid)
            If ((Me._UniqueRefLocal = value) = False) Then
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
            ' Date.Compare looks only at ticks, so a value with the same ticks but a different
            ' Kind (Local versus Utc) is treated as unchanged and is not stored.
            If (Date.Compare(Me._DateCreated, value) <> 0) Then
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
            If (Date.Compare(Me._DateModified, value) <> 0) Then
                Me.SendPropertyChanging()
                Me._DateModified = value
                Me.SendPropertyChanged("DateModified")
            End If
        End Set
    End Property

    ''' <summary>
    ''' UpdateVer is the row version: the database sets it, IsVersion makes LINQ to SQL compare it
    ''' when updating or deleting this row, and AutoSync.Always reloads it after every insert and
    ''' update so it matches the stored row.
    ''' </summary>
    <Column(Storage:="_UpdateVer", AutoSync:=AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=False, IsDbGenerated:=True, IsVersion:=True, UpdateCheck:=UpdateCheck.Never)> _
    Public Property UpdateVer() As System.Data.Linq.Binary
        Get
            Return Me._UpdateVer
        End Get
        Set(ByVal value As System.Data.Linq.Binary)
            ' Object.Equals handles Nothing on either side, so the first value loaded over Nothing
            ' counts as a change; otherwise it defers to Binary's own equality.
            If (Object.Equals(Me._UpdateVer, value) = False) Then
                Me.SendPropertyChanging()
                Me._UpdateVer = value
                Me.SendPropertyChanged("UpdateVer")
            End If
        End Set
    End Property

    <Column(Storage:="_SeasonYearID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property SeasonYearID() As Integer
        Get
            Return Me._SeasonYearID
        End Get
        Set(ByVal value As Integer)
            If ((Me._SeasonYearID = value) = False) Then
                Me.SendPropertyChanging()
                Me._SeasonYearID = value
                Me.SendPropertyChanged("SeasonYearID")
            End If
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Overridable so a subclass can intercept notifications; the check reads VB's hidden
    ''' PropertyChangingEvent field, which is Nothing while no handler is attached.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Called only after the backing field has been written, so a handler reading the property sees
    ''' the new value.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub

End Class
