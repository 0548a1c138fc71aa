''' <summary>
''' Entity mapped to dbo.AdviserLocation, one location of an adviser (UserID, AdviserID).
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.AdviserLocation")>  _
Partial Public Class AdviserLocation
    Implements Global.System.ComponentModel.INotifyPropertyChanging, Global.System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' One shared argument with an empty property name serves every changing notification, so a
    ''' listener learns only that some value of this row is about to change, not which one.
    ''' </summary>
    Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    Private _CentralAdviserLocationID As Integer

    Private _UserID As Integer

    Private _AdviserLocationID As Integer

    Private _AdviserID As Integer

    Private _Adviser As Global.System.Data.Linq.EntityRef(Of Adviser)

    Public Sub New()
        MyBase.New
        ' The reference starts with no loaded or assigned entity, so UserID and AdviserID can be
        ' set directly until an Adviser is loaded or assigned.
        Me._Adviser = CType(Nothing, Global.System.Data.Linq.EntityRef(Of Adviser))
    End Sub

    ''' <summary>
    ''' The database assigns this identity key on insert, and AutoSync.OnInsert copies it back into
    ''' the field after SubmitChanges, so a value set before the insert is not sent.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralAdviserLocationID", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property CentralAdviserLocationID() As Integer
        Get
            Return Me._CentralAdviserLocationID
        End Get
        Set
            ' Assigning the value the field already holds raises no events, so no change is
            ' recorded for this row.
            If ((Me._CentralAdviserLocationID = value)  _
                        = false) Then
                ' PropertyChanging is raised before the write, so a tracker can copy the original
                ' values while they are still there.
                Me.SendPropertyChanging
                Me._CentralAdviserLocationID = value
                Me.SendPropertyChanged("CentralAdviserLocationID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="Int NOT NULL")>  _
    Public Property UserID() As Integer
        Get
            Return Me._UserID
        End Get
        Set
            If ((Me._UserID = value)  _
                        = false) Then
                ' Once an Adviser is loaded or assigned, a different UserID throws, because this
                ' column is half of the key behind that reference and the two would disagree.
                If (Me._Adviser.HasLoadedOrAssignedValue) Then
                    Throw New Global.System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' AdviserLocationID is an ordinary required column, not the key; the key is
    ''' CentralAdviserLocationID.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdviserLocationID", DbType:="Int NOT NULL")>  _
    Public Property AdviserLocationID() As Integer
        Get
            Return Me._AdviserLocationID
        End Get
        Set
            If ((Me._AdviserLocationID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._AdviserLocationID = value
                Me.SendPropertyChanged("AdviserLocationID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdviserID", DbType:="Int NOT NULL")>  _
    Public Property AdviserID() As Integer
        Get
            Return Me._AdviserID
        End Get
        Set
            If ((Me._AdviserID = value)  _
                        = false) Then
                If (Me._Adviser.HasLoadedOrAssignedValue) Then
                    Throw New Global.System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._AdviserID = value
                Me.SendPropertyChanged("AdviserID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The association joins on both UserID and AdviserID, so assigning an Adviser copies both
    ''' halves of the key from it.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Adviser_AdviserLocation", Storage:="_Adviser", ThisKey:="UserID,AdviserID", OtherKey:="UserID,AdviserID", IsForeignKey:=true)>  _
    Public Property Adviser() As Adviser
        Get
            Return Me._Adviser.Entity
        End Get
        Set
            Dim previousValue As Adviser = Me._Adviser.Entity
            ' The OrElse lets the first assignment run even when value equals the current,
            ' never-set entity.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._Adviser.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    ' The reference is cleared before this row is removed from the old adviser's
                    ' AdviserLocations, so it no longer points there while that collection
                    ' changes.
                    Me._Adviser.Entity = Nothing
                    previousValue.AdviserLocations.Remove(Me)
                End If
                Me._Adviser.Entity = value
                If (Not (value) Is Nothing) Then
                    value.AdviserLocations.Add(Me)
                    ' The keys are written to the fields directly, because the UserID and
                    ' AdviserID setters would throw now that the reference holds a value.
                    Me._UserID = value.UserID
                    Me._AdviserID = value.AdviserID
                Else
                    ' Assigning Nothing to an Integer stores 0, so clearing the adviser leaves
                    ' both key fields at 0.
                    Me._UserID = Nothing
                    Me._AdviserID = Nothing
                End If
                Me.SendPropertyChanged("Adviser")
            End If
        End Set
    End Property

    Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        ' PropertyChangingEvent is the hidden delegate field behind the event; it is Nothing while
        ' no handler is attached, and then nothing is raised.
        If ((Me.PropertyChangingEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Me.PropertyChangedEvent Is Nothing)  _
                    = false) Then
            ' Unlike the changing notification, this one names the property, so a listener can
            ' refresh just that field.
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
