Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

<Table(Name:="dbo.AdviserEvaluation")>
Partial Public Class AdviserEvaluation
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    ''' <summary>
    ''' Shared nameless argument reused for every PropertyChanging raise by any instance.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _CentralAdviserEvaluationID As Integer

    Private _UserID As Integer

    Private _AdviserEvaluationID As Integer

    Private _AdviserID As Integer

    Private _EvaluationID As Integer

    Private _DateCreated As Date

    Private _DateModified As Date

    Private _UpdateVer As Binary

    ''' <summary>
    ''' Reference to the parent Adviser; once it has a loaded or assigned value, UserID and
    ''' AdviserID can be changed only through the Adviser property.
    ''' </summary>
    Private _Adviser As EntityRef(Of Adviser)

    Public Sub New()
        MyBase.New()
        ' Begins with no value loaded or assigned, so the key setters are free until a parent is
        ' set or loaded.
        Me._Adviser = CType(Nothing, EntityRef(Of Adviser))
    End Sub

    ''' <summary>
    ''' Identity key: excluded from the INSERT and copied back after SubmitChanges by
    ''' AutoSync.OnInsert, so a value set before insert is not saved.
    ''' </summary>
    <Column(Storage:="_CentralAdviserEvaluationID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True, UpdateCheck:=UpdateCheck.Never)>
    Public Property CentralAdviserEvaluationID() As Integer
        Get
            Return Me._CentralAdviserEvaluationID
        End Get
        Set(ByVal value As Integer)
            If (Me._CentralAdviserEvaluationID = value) = False Then
                Me.SendPropertyChanging()
                Me._CentralAdviserEvaluationID = value
                Me.SendPropertyChanged("CentralAdviserEvaluationID")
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
                ' Throws if a parent is attached, because a changed key would disagree with the
                ' attached Adviser. The check sits inside the inequality test, so reassigning the
                ' current value is allowed.
                If Me._Adviser.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging()
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property

    <Column(Storage:="_AdviserEvaluationID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>
    Public Property AdviserEvaluationID() As Integer
        Get
            Return Me._AdviserEvaluationID
        End Get
        Set(ByVal value As Integer)
            If (Me._AdviserEvaluationID = value) = False Then
                Me.SendPropertyChanging()
                Me._AdviserEvaluationID = value
                Me.SendPropertyChanged("AdviserEvaluationID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Paired with UserID as the composite key matched against Adviser's UserID and AdviserID.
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
    ''' No association is declared for this key in the class, so it can change freely.
    ''' </summary>
    <Column(Storage:="_EvaluationID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>
    Public Property EvaluationID() As Integer
        Get
            Return Me._EvaluationID
        End Get
        Set(ByVal value As Integer)
            If (Me._EvaluationID = value) = False Then
                Me.SendPropertyChanging()
                Me._EvaluationID = value
                Me.SendPropertyChanged("EvaluationID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Not filled by this class; callers set both dates, as the default Date lies below the SQL
    ''' DateTime range.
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
    ''' Database row version used for the optimistic concurrency check on update and delete;
    ''' AutoSync.Always refreshes it after every insert and update.
    ''' </summary>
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

    <Association(Name:="Adviser_AdviserEvaluation", Storage:="_Adviser", ThisKey:="UserID,AdviserID", OtherKey:="UserID,AdviserID", IsForeignKey:=True)>
    Public Property Adviser() As Adviser
        Get
            Return Me._Adviser.Entity
        End Get
        Set(ByVal value As Adviser)
            Dim previousValue As Adviser = Me._Adviser.Entity
            ' Entered on a real change, or on the first assignment to a never-set reference, even
            ' of Nothing. In that case the keys become 0 and the reference counts as assigned.
            If (Object.Equals(previousValue, value) = False) OrElse (Me._Adviser.HasLoadedOrAssignedValue = False) Then
                Me.SendPropertyChanging()
                If (previousValue Is Nothing) = False Then
                    ' Cleared before the Remove so the old parent's collection is changed while
                    ' this evaluation already points at no parent.
                    Me._Adviser.Entity = Nothing
                    previousValue.AdviserEvaluations.Remove(Me)
                End If
                Me._Adviser.Entity = value
                If (value Is Nothing) = False Then
                    ' Registers with the new parent's AdviserEvaluations so both sides agree in
                    ' memory.
                    value.AdviserEvaluations.Add(Me)
                    ' Fields, not setters: the setters would throw now that the reference holds a
                    ' value. An adviser keyed 7, 40 gives this evaluation UserID 7 and AdviserID
                    ' 40.
                    Me._UserID = value.UserID
                    Me._AdviserID = value.AdviserID
                Else
                    ' Detached evaluations keep keys 0 and 0.
                    Me._UserID = CType(Nothing, Integer)
                    Me._AdviserID = CType(Nothing, Integer)
                End If
                ' Key changes above raise no events; listeners see only this Adviser notification.
                Me.SendPropertyChanged("Adviser")
            End If
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
    End Sub

    ''' <summary>
    ''' A fresh args object per call carries the property name.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
End Class
