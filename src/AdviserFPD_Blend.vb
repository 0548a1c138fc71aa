' Maps rows of dbo.AdviserRecommendation...
Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.AdviserFPD_Blend")>  _
Public Class AdviserFPD_Blend
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Created once and shared by every instance, so each PropertyChanging event reuses this object
    ''' instead of allocating new arguments.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _CentralAdviserFPD_BlendID As Integer
    
    Private _UserID As Integer
    
    Private _AdviserID As Integer
    
    Private _AdviserFPD_BlendID As Integer
    
    Private _FPDBlendID As Integer
    
    Private _DateCreated As Date
    
    Private _DateModified As Date
    
    Private _UpdateVer As System.Data.Linq.Binary
    
    Private _Adviser As EntityRef(Of Adviser)
    
    Public Sub New()
        MyBase.New
        ' The EntityRef must exist before any property runs, because the UserID, AdviserID and
        ' Adviser setters read it unconditionally.
        Me._Adviser = New EntityRef(Of Adviser)()
    End Sub
    
    ''' <summary>
    ''' Identity primary key: the database supplies the value, and AutoSync.OnInsert copies it back
    ''' into the field after an insert, so a new object reads 0 here until it has been saved.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralAdviserFPD_BlendID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property CentralAdviserFPD_BlendID() As Integer
        Get
            Return Me._CentralAdviserFPD_BlendID
        End Get
        Set
            ' Assigning the value already held raises no events, so a change tracker records
            ' nothing; for example, setting 12 over 12 does nothing.
            If ((Me._CentralAdviserFPD_BlendID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._CentralAdviserFPD_BlendID = value
                Me.SendPropertyChanged("CentralAdviserFPD_BlendID")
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
                ' A loaded or assigned Adviser already dictates this key, so a direct change would
                ' leave the two disagreeing; the throw makes callers assign Adviser instead.
                ' Because the equality check runs first, writing the value already held still
                ' succeeds.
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdviserFPD_BlendID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AdviserFPD_BlendID() As Integer
        Get
            Return Me._AdviserFPD_BlendID
        End Get
        Set
            If ((Me._AdviserFPD_BlendID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._AdviserFPD_BlendID = value
                Me.SendPropertyChanged("AdviserFPD_BlendID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FPDBlendID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property FPDBlendID() As Integer
        Get
            Return Me._FPDBlendID
        End Get
        Set
            If ((Me._FPDBlendID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._FPDBlendID = value
                Me.SendPropertyChanged("FPDBlendID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateCreated", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DateCreated() As Date
        Get
            Return Me._DateCreated
        End Get
        Set
            ' Date.Compare compares tick counts only, so two dates with equal ticks but different
            ' Kind count as equal and raise no events.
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
            If (Date.Compare(Me._DateModified, value) <> 0) Then
                Me.SendPropertyChanging
                Me._DateModified = value
                Me.SendPropertyChanged("DateModified")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Row version written by the database: IsVersion makes LINQ to SQL use it to detect
    ''' conflicting updates, and AutoSync.Always reads the new value back after each insert and
    ''' update, replacing whatever was set here.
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
    
    ''' <summary>
    ''' Both key parts must match: ThisKey and OtherKey pair this row's UserID and AdviserID with
    ''' the same-named members of Adviser.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Adviser_AdviserFPD_Blend", Storage:="_Adviser", ThisKey:="UserID,AdviserID", OtherKey:="UserID,AdviserID", IsForeignKey:=true)>  _
    Public Property Adviser() As Adviser
        Get
            Return Me._Adviser.Entity
        End Get
        Set
            Dim previousValue As Adviser = Me._Adviser.Entity
            ' The second condition lets an unset reference be assigned even when the value equals
            ' it. Example: on a new object, assigning Nothing finds previousValue Nothing, but
            ' HasLoadedOrAssignedValue is False, so the body runs, both keys become 0 and the
            ' reference counts as assigned; after that, writing a different UserID throws.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._Adviser.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    ' The reference is cleared before Remove, so anything reached from Remove that
                    ' reads this object's Adviser already sees Nothing rather than the old
                    ' adviser.
                    Me._Adviser.Entity = Nothing
                    previousValue.AdviserFPD_Blends.Remove(Me)
                End If
                Me._Adviser.Entity = value
                If (Not (value) Is Nothing) Then
                    value.AdviserFPD_Blends.Add(Me)
                    ' Keys are copied straight into the backing fields, bypassing the UserID and
                    ' AdviserID setters, which would throw now that the reference has a value;
                    ' only the Adviser change is announced. Example: an adviser with UserID 7 and
                    ' AdviserID 3 leaves both fields holding 7 and 3.
                    Me._UserID = value.UserID
                    Me._AdviserID = value.AdviserID
                Else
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
    ''' Raised before the field is written, so listeners can still read the old value;
    ''' PropertyChangingEvent is the hidden delegate field that Visual Basic generates for the
    ''' event.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
