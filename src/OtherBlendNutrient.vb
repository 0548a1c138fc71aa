' Maps one row of dbo.OtherBlendNutrient for LINQ to SQL and notifies listeners before and after
' its properties change. Each column setter does nothing when the value is unchanged; otherwise it
' raises PropertyChanging, stores the field, then raises PropertyChanged with the property name.
' The row belongs to one OtherBlend through the pair UserID and OtherBlendID. Once that reference
' is loaded or assigned, those two keys can change only by assigning the OtherBlend property,
' which also keeps the blend's OtherBlendNutrients collection in step. UpdateVer is the row
' version the database generates and hands back.
Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.OtherBlendNutrient")> _
Public Class OtherBlendNutrient
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' One shared instance with an empty property name is reused for every PropertyChanging event,
    ''' so listeners learn that the object is about to change but not which property.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _CentralOtherBlendNutrientID As Integer

    Private _UserID As Integer

    Private _OtherBlendNutrientID As Integer

    Private _OtherBlendID As Integer

    Private _NutrientID As Integer

    Private _NutrientPercent As Double

    Private _UniqueRefLocal As System.Guid

    Private _DateCreated As Date

    Private _DateModified As Date

    Private _UpdateVer As System.Data.Linq.Binary

    ''' <summary>
    ''' Starts with no entity and not loaded, so UserID and OtherBlendID stay freely settable until
    ''' a blend is assigned or loaded.
    ''' </summary>
    Private _OtherBlend As EntityRef(Of OtherBlend)

    Public Sub New()
        MyBase.New()
        Me._OtherBlend = New EntityRef(Of OtherBlend)
    End Sub

    ''' <summary>
    ''' Identity primary key: the database assigns it on insert and AutoSync.OnInsert copies it
    ''' back. UpdateCheck.Never here and on the other columns keeps them out of the update check,
    ''' and UpdateVer carries concurrency instead.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralOtherBlendNutrientID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property CentralOtherBlendNutrientID As Integer
        Get
            Return Me._CentralOtherBlendNutrientID
        End Get
        Set
            ' Comparing first means that assigning the current value raises no events.
            If ((Me._CentralOtherBlendNutrientID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._CentralOtherBlendNutrientID = value
                Me.SendPropertyChanged("CentralOtherBlendNutrientID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property UserID As Integer
        Get
            Return Me._UserID
        End Get
        Set
            If ((Me._UserID = value) = false) Then
                ' Once the OtherBlend reference is loaded or assigned, a new UserID would disagree
                ' with the blend it points at, so the setter throws
                ' ForeignKeyReferenceAlreadyHasValueException; assign OtherBlend instead. On a new
                ' object with no blend set, the value is stored freely.
                If Me._OtherBlend.HasLoadedOrAssignedValue Then
                    Throw New Global.System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OtherBlendNutrientID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property OtherBlendNutrientID As Integer
        Get
            Return Me._OtherBlendNutrientID
        End Get
        Set
            If ((Me._OtherBlendNutrientID = value) = false) Then
                Me.SendPropertyChanging
                Me._OtherBlendNutrientID = value
                Me.SendPropertyChanged("OtherBlendNutrientID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OtherBlendID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property OtherBlendID As Integer
        Get
            Return Me._OtherBlendID
        End Get
        Set
            If ((Me._OtherBlendID = value) = false) Then
                ' Same guard as UserID, since OtherBlendID is the second half of the composite key
                ' to OtherBlend.
                If Me._OtherBlend.HasLoadedOrAssignedValue Then
                    Throw New Global.System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._OtherBlendID = value
                Me.SendPropertyChanged("OtherBlendID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NutrientID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property NutrientID As Integer
        Get
            Return Me._NutrientID
        End Get
        Set
            If ((Me._NutrientID = value) = false) Then
                Me.SendPropertyChanging
                Me._NutrientID = value
                Me.SendPropertyChanged("NutrientID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NutrientPercent", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property NutrientPercent As Double
        Get
            Return Me._NutrientPercent
        End Get
        Set
            ' Compared with =, so NaN never equals itself and assigning NaN raises both events
            ' every time.
            If ((Me._NutrientPercent = value) = false) Then
                Me.SendPropertyChanging
                Me._NutrientPercent = value
                Me.SendPropertyChanged("NutrientPercent")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UniqueRefLocal", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property UniqueRefLocal As System.Guid
        Get
            Return Me._UniqueRefLocal
        End Get
        Set
            If ((Me._UniqueRefLocal = value) = false) Then
                Me.SendPropertyChanging
                Me._UniqueRefLocal = value
                Me.SendPropertyChanged("UniqueRefLocal")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateCreated", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property DateCreated As Date
        Get
            Return Me._DateCreated
        End Get
        Set
            If (Me._DateCreated <> value) Then
                Me.SendPropertyChanging
                Me._DateCreated = value
                Me.SendPropertyChanged("DateCreated")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateModified", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property DateModified As Date
        Get
            Return Me._DateModified
        End Get
        Set
            If (Me._DateModified <> value) Then
                Me.SendPropertyChanging
                Me._DateModified = value
                Me.SendPropertyChanged("DateModified")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Database rowversion; IsVersion makes it the optimistic concurrency token, and
    ''' AutoSync.Always reloads it after each insert and update.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UpdateVer", AutoSync:=AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=false, IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)> _
    Public Property UpdateVer As Global.System.Data.Linq.Binary
        Get
            Return Me._UpdateVer
        End Get
        Set
            ' Object.Equals handles Nothing on either side, so a first assignment from Nothing
            ' raises the events while Nothing to Nothing does not.
            If (Object.Equals(Me._UpdateVer, value) = false) Then
                Me.SendPropertyChanging
                Me._UpdateVer = value
                Me.SendPropertyChanged("UpdateVer")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Joins on the pair UserID and OtherBlendID on both sides; IsForeignKey marks this row as the
    ''' child.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="OtherBlend_OtherBlendNutrient", Storage:="_OtherBlend", ThisKey:="UserID,OtherBlendID", OtherKey:="UserID,OtherBlendID", IsForeignKey:=true)> _
    Public Property OtherBlend As OtherBlend
        Get
            Return Me._OtherBlend.Entity
        End Get
        Set
            Dim previousValue As Aggregation.Linq.OtherBlend = Me._OtherBlend.Entity
            ' Runs when the blend differs or when the reference was never loaded or assigned. The
            ' second case lets an assignment of Nothing to a fresh object still go through and
            ' mark the reference as assigned, after which the key setters throw.
            If ((Object.Equals(previousValue, value) = false) _
                        OrElse (Me._OtherBlend.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                ' The reference is cleared before leaving the old blend's collection. If that
                ' removal calls back into this setter with Nothing, the equality check turns the
                ' call into a no-op instead of recursing.
                If (Not (previousValue) Is Nothing) Then
                    Me._OtherBlend.Entity = Nothing
                    previousValue.OtherBlendNutrients.Remove(Me)
                End If
                Me._OtherBlend.Entity = value
                If (Not (value) Is Nothing) Then
                    value.OtherBlendNutrients.Add(Me)
                    ' Keys are copied into the fields, not through the UserID and OtherBlendID
                    ' setters, which would throw now that the reference is assigned, so no
                    ' separate key change events are raised. Example: a blend with UserID 7 and
                    ' OtherBlendID 3 gives this row 7 and 3.
                    Me._UserID = value.UserID
                    Me._OtherBlendID = value.OtherBlendID
                Else
                    ' With no blend, both keys fall back to 0, the Integer default.
                    Me._UserID = CType(Nothing,Integer)
                    Me._OtherBlendID = CType(Nothing,Integer)
                End If
                Me.SendPropertyChanged("OtherBlend")
            End If
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Called before every field change so a listener such as a change tracker can capture the old
    ''' state. Nothing is raised when no handler is attached to the event's implicit backing
    ''' delegate.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Me.PropertyChangingEvent Is Nothing) _
                    = False) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Raised after the field changes, with the property's name in a new args object built for each
    ''' call.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Me.PropertyChangedEvent Is Nothing) _
                    = False) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
