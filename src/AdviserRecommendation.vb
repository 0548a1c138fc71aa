' Maps rows of dbo.AdviserRecommendation to objects that LINQ to SQL can track and save, using the
' same notify-then-write pattern in every setter. A setter that receives a different value raises
' PropertyChanging, stores the value, then raises PropertyChanged naming the property. The
' composite key UserID and AdviserID is tied to the Adviser reference in _Adviser. Writing a key
' directly is refused once that reference is loaded or assigned. Assigning Adviser instead updates
' both keys and keeps this object in the matching adviser's AdviserRecommendations collection.
Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.AdviserRecommendation")>  _
Public Class AdviserRecommendation
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Shared across all instances, so raising PropertyChanging never allocates; handlers receive
    ''' this same object whichever property is about to change.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _CentralAdviserRecommendationID As Integer
    
    Private _UserID As Integer
    
    Private _AdviserID As Integer
    
    Private _AdviserRecommendationID As Integer
    
    Private _RecommendationID As Integer
    
    Private _DateCreated As Date
    
    Private _DateModified As Date
    
    Private _UpdateVer As System.Data.Linq.Binary
    
    ''' <summary>
    ''' The related Adviser; its HasLoadedOrAssignedValue flag is what the UserID and AdviserID
    ''' setters test before allowing a direct write.
    ''' </summary>
    Private _Adviser As EntityRef(Of Adviser)
    
    Public Sub New()
        MyBase.New
        ' Without this EntityRef, the first read of Adviser or any write to UserID or AdviserID
        ' would fail on a null reference.
        Me._Adviser = New EntityRef(Of Adviser)()
    End Sub
    
    ''' <summary>
    ''' The database generates this identity key on insert and AutoSync.OnInsert copies it back;
    ''' UpdateCheck.Never keeps it out of conflict checks, which rely on UpdateVer instead.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralAdviserRecommendationID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property CentralAdviserRecommendationID() As Integer
        Get
            Return Me._CentralAdviserRecommendationID
        End Get
        Set
            ' No events fire when the value is unchanged, so assigning the stored number again
            ' leaves the object unmodified for tracking.
            If ((Me._CentralAdviserRecommendationID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._CentralAdviserRecommendationID = value
                Me.SendPropertyChanged("CentralAdviserRecommendationID")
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
                ' Changing the key while a reference is loaded or assigned would make the key and
                ' the Adviser object disagree, so the setter throws instead; the same value is
                ' still accepted because the comparison above comes first.
                If Me._Adviser.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdviserID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AdviserID() As Integer
        Get
            Return Me._AdviserID
        End Get
        Set
            If ((Me._AdviserID = value)  _
                        = false) Then
                If Me._Adviser.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._AdviserID = value
                Me.SendPropertyChanged("AdviserID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' An ordinary integer column, distinct from the identity key and outside the Adviser
    ''' association.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdviserRecommendationID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AdviserRecommendationID() As Integer
        Get
            Return Me._AdviserRecommendationID
        End Get
        Set
            If ((Me._AdviserRecommendationID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._AdviserRecommendationID = value
                Me.SendPropertyChanged("AdviserRecommendationID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RecommendationID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property RecommendationID() As Integer
        Get
            Return Me._RecommendationID
        End Get
        Set
            If ((Me._RecommendationID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._RecommendationID = value
                Me.SendPropertyChanged("RecommendationID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateCreated", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DateCreated() As Date
        Get
            Return Me._DateCreated
        End Get
        Set
            If (Date.Compare(Me._DateCreated, value) <> 0) Then
                Me.SendPropertyChanging
                Me._DateCreated = value
                Me.SendPropertyChanged("DateCreated")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateModified", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DateModified() As Date
        Get
            Return Me._DateModified
        End Get
        Set
            ' Comparison is by ticks alone, so a value differing only in Kind is treated as
            ' unchanged.
            If (Date.Compare(Me._DateModified, value) <> 0) Then
                Me.SendPropertyChanging
                Me._DateModified = value
                Me.SendPropertyChanged("DateModified")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' A database-maintained rowversion used for conflict detection; after every insert or update,
    ''' AutoSync.Always overwrites the field with the database's value.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UpdateVer", AutoSync:=AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=false, IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property UpdateVer() As System.Data.Linq.Binary
        Get
            Return Me._UpdateVer
        End Get
        Set
            ' Object.Equals copes with Nothing on either side and otherwise uses Binary's
            ' equality, which compares the bytes.
            If (Object.Equals(Me._UpdateVer, value) = false) Then
                Me.SendPropertyChanging
                Me._UpdateVer = value
                Me.SendPropertyChanged("UpdateVer")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The association joins on both UserID and AdviserID, matched against the same-named members
    ''' of Adviser.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Adviser_AdviserRecommendation", Storage:="_Adviser", ThisKey:="UserID,AdviserID", OtherKey:="UserID,AdviserID", IsForeignKey:=true)>  _
    Public Property Adviser() As Adviser
        Get
            Return Me._Adviser.Entity
        End Get
        Set
            Dim previousValue As Adviser = Me._Adviser.Entity
            ' The body runs whenever the reference has never been set, even if the value equals
            ' it. Example: a fresh object given Nothing still has both keys set to 0 and becomes
            ' assigned, so later direct key writes with other values throw.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._Adviser.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    ' Clearing Entity before Remove means code reached during the removal sees
                    ' this object as already detached from the old adviser.
                    Me._Adviser.Entity = Nothing
                    previousValue.AdviserRecommendations.Remove(Me)
                End If
                Me._Adviser.Entity = value
                If (Not (value) Is Nothing) Then
                    value.AdviserRecommendations.Add(Me)
                    ' Writing the fields rather than the properties avoids the foreign-key
                    ' exception, because _Adviser now has a value; UserID and AdviserID raise no
                    ' change events of their own. Example: an adviser with UserID 4 and AdviserID
                    ' 9 sets these fields to 4 and 9.
                    Me._UserID = value.UserID
                    Me._AdviserID = value.AdviserID
                Else
                    ' Assigning Nothing resets both keys to 0, the default Integer value.
                    Me._UserID = CType(Nothing,Integer)
                    Me._AdviserID = CType(Nothing,Integer)
                End If
                Me.SendPropertyChanged("Adviser")
            End If
        End Set
    End Property
    
    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Runs only when a handler is attached, and always before the field is changed, so listeners
    ''' can capture the original value.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    ''' <summary>
    ''' A fresh argument object is created for each call so it can carry the name of the property
    ''' that changed.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
