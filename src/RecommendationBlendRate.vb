' Maps one row of dbo.RecommendationBlendRate for LINQ to SQL and links it to a parent
' RecommendationBlend through the composite key RecommendationBlendID plus UserID. Scalar setters
' follow the compare, notify-changing, write, notify-changed pattern, and the two key setters also
' refuse changes once the parent reference is loaded or assigned. The RecommendationBlend property
' keeps both sides in step: it moves this row between parents' RecommendationBlendRates
' collections and copies the parent's keys into the backing fields, so the key columns follow the
' reference.
Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.RecommendationBlendRate")>  _
Public Class RecommendationBlendRate
    Implements INotifyPropertyChanging, INotifyPropertyChanged
    
    ''' <summary>
    ''' Shared argument reused for every PropertyChanging event, so listeners learn that something
    ''' is about to change but not which property.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _CentralRecommendationBlendRateID As Integer
    
    Private _UserID As Integer
    
    Private _RecommendationBlendRateID As Integer
    
    Private _RecommendationBlendID As Integer
    
    Private _RecommendationEvaluationID As Integer
    
    Private _Rate As Double
    
    Private _UpdateVer As System.Data.Linq.Binary
    
    Private _Selected As Boolean
    
    ''' <summary>
    ''' Holds the parent entity, which LINQ to SQL can load on first access;
    ''' HasLoadedOrAssignedValue tells whether it has been fetched or set, and both key setters and
    ''' the association setter test it.
    ''' </summary>
    Private _RecommendationBlend As EntityRef(Of RecommendationBlend)
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
    Public Sub New()
        MyBase.New
        ' EntityRef is a structure; assigning a new one puts the reference in its empty state,
        ' with nothing loaded or assigned, before any key or parent is set.
        Me._RecommendationBlend = New EntityRef(Of RecommendationBlend)
    End Sub
    
    ''' <summary>
    ''' This primary key is an IDENTITY column: the database assigns it on insert and
    ''' AutoSync.OnInsert copies the new value back into the field, replacing whatever was set
    ''' beforehand.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralRecommendationBlendRateID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property CentralRecommendationBlendRateID() As Integer
        Get
            Return Me._CentralRecommendationBlendRateID
        End Get
        Set
            If ((Me._CentralRecommendationBlendRateID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._CentralRecommendationBlendRateID = value
                Me.SendPropertyChanged("CentralRecommendationBlendRateID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property UserID() As Integer
        Get
            Return Me._UserID
        End Get
        Set
            If ((Me._UserID = value)  _
                        = false) Then
                ' UserID is half of the foreign key to the parent; once the parent reference holds
                ' a value, changing the key alone would make the two disagree, so the setter
                ' throws and the change must go through the RecommendationBlend property.
                If Me._RecommendationBlend.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RecommendationBlendRateID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property RecommendationBlendRateID() As Integer
        Get
            Return Me._RecommendationBlendRateID
        End Get
        Set
            If ((Me._RecommendationBlendRateID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._RecommendationBlendRateID = value
                Me.SendPropertyChanged("RecommendationBlendRateID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RecommendationBlendID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property RecommendationBlendID() As Integer
        Get
            Return Me._RecommendationBlendID
        End Get
        Set
            If ((Me._RecommendationBlendID = value)  _
                        = false) Then
                ' Same guard as UserID, for the other half of the composite foreign key.
                If Me._RecommendationBlend.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._RecommendationBlendID = value
                Me.SendPropertyChanged("RecommendationBlendID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RecommendationEvaluationID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property RecommendationEvaluationID() As Integer
        Get
            Return Me._RecommendationEvaluationID
        End Get
        Set
            If ((Me._RecommendationEvaluationID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._RecommendationEvaluationID = value
                Me.SendPropertyChanged("RecommendationEvaluationID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Rate", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Rate() As Double
        Get
            Return Me._Rate
        End Get
        Set
            If ((Me._Rate = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Rate = value
                Me.SendPropertyChanged("Rate")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Database-generated row version, refreshed after every insert and update; since every other
    ''' column uses UpdateCheck.Never, it is the only value compared on submit to detect a
    ''' concurrent edit.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UpdateVer", AutoSync:=AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=false, IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property UpdateVer() As System.Data.Linq.Binary
        Get
            Return Me._UpdateVer
        End Get
        Set
            If (Object.Equals(Me._UpdateVer, value) = false) Then
                Me.SendPropertyChanging
                Me._UpdateVer = value
                Me.SendPropertyChanged("UpdateVer")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Selected", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Selected() As Boolean
        Get
            Return Me._Selected
        End Get
        Set
            If ((Me._Selected = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Selected = value
                Me.SendPropertyChanged("Selected")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Both sides are keyed by RecommendationBlendID and UserID, and IsForeignKey marks this class
    ''' as the child that holds the key columns pointing at the parent row.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="RecommendationBlend_RecommendationBlendRate", Storage:="_RecommendationBlend", ThisKey:="RecommendationBlendID,UserID", OtherKey:="RecommendationBlendID,UserID", IsForeignKey:=true)>  _
    Public Property RecommendationBlend() As RecommendationBlend
        Get
            Return Me._RecommendationBlend.Entity
        End Get
        Set
            ' Reading Entity here can trigger a deferred load of the current parent, so the
            ' comparison below uses the real previous value.
            Dim previousValue As RecommendationBlend = Me._RecommendationBlend.Entity
            ' The second condition lets the first assignment through even when it equals the
            ' current value, such as setting Nothing on a reference never loaded, so the reference
            ' becomes marked as assigned.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._RecommendationBlend.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing)  _
                            = false) Then
                    ' The reference is cleared before Remove is called, so it no longer points at
                    ' the old parent while that parent's collection is being changed.
                    Me._RecommendationBlend.Entity = Nothing
                    previousValue.RecommendationBlendRates.Remove(Me)
                End If
                Me._RecommendationBlend.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    ' Adding this row to the new parent's collection keeps the one-to-many view in
                    ' step from the parent side.
                    value.RecommendationBlendRates.Add(Me)
                    ' Keys go into the backing fields rather than through the UserID and
                    ' RecommendationBlendID setters, which would throw now that the reference is
                    ' assigned, and no separate events are raised for them; a parent with
                    ' RecommendationBlendID 7 and UserID 3 leaves this row holding 7 and 3.
                    Me._RecommendationBlendID = value.RecommendationBlendID
                    Me._UserID = value.UserID
                Else
                    ' CType(Nothing, Integer) is 0, so detaching from a parent resets both key
                    ' fields to 0 instead of leaving the old parent's keys behind.
                    Me._RecommendationBlendID = CType(Nothing,Integer)
                    Me._UserID = CType(Nothing,Integer)
                End If
                ' The changed event names only the association, even though the two key fields
                ' changed with it.
                Me.SendPropertyChanged("RecommendationBlend")
            End If
        End Set
    End Property
    
    Protected Overridable Sub SendPropertyChanging()
        If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
                    = true) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    ''' <summary>
    ''' Checks for attached handlers before building a new argument, so nothing is allocated when no
    ''' one listens.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
                    = true) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
