''' <summary>
''' Entity mapped to dbo.LabTestCSBPPlant, the CSBP plant results of one lab test (LabTestID, UserID).
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.LabTestCSBPPlant")>  _
Partial Public Class LabTestCSBPPlant
    Implements Global.System.ComponentModel.INotifyPropertyChanging, Global.System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' One shared args object with an empty property name serves every PropertyChanging raise of
    ''' this class. The changing notification never names the property, so no per-call allocation is
    ''' needed.
    ''' </summary>
    Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    Private _CentralLabTestID As Integer

    Private _UserID As Integer

    Private _LabTestID As Integer

    ''' <summary>
    ''' Reference to the parent lab test. LabTestID and UserID together form the foreign key into
    ''' it, so while it holds a value the two key setters refuse changes.
    ''' </summary>
    Private _LabTest As Global.System.Data.Linq.EntityRef(Of LabTest)

    Public Sub New()
        MyBase.New
        ' A default EntityRef has neither loaded nor been assigned a value. That lets the key
        ' setters run freely until a LabTest is set or loaded.
        Me._LabTest = CType(Nothing, Global.System.Data.Linq.EntityRef(Of LabTest))
    End Sub

    ''' <summary>
    ''' Identity primary key generated by the database. AutoSync.OnInsert makes LINQ to SQL write
    ''' the new value back into _CentralLabTestID through Storage after insert, without going
    ''' through this setter.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralLabTestID", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property CentralLabTestID() As Integer
        Get
            Return Me._CentralLabTestID
        End Get
        Set
            If ((Me._CentralLabTestID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._CentralLabTestID = value
                Me.SendPropertyChanged("CentralLabTestID")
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
                ' Changing half of the composite key while the reference holds a value would make
                ' key and LabTest disagree, so it throws. Assign the LabTest property instead,
                ' which copies both keys at once.
                If (Me._LabTest.HasLoadedOrAssignedValue) Then
                    Throw New Global.System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LabTestID", DbType:="Int NOT NULL")>  _
    Public Property LabTestID() As Integer
        Get
            Return Me._LabTestID
        End Get
        Set
            If ((Me._LabTestID = value)  _
                        = false) Then
                If (Me._LabTest.HasLoadedOrAssignedValue) Then
                    Throw New Global.System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._LabTestID = value
                Me.SendPropertyChanged("LabTestID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="LabTest_LabTestCSBPPlant", Storage:="_LabTest", ThisKey:="LabTestID,UserID", OtherKey:="LabTestID,UserID", IsForeignKey:=true)>  _
    Public Property LabTest() As LabTest
        Get
            Return Me._LabTest.Entity
        End Get
        Set
            Dim previousValue As LabTest = Me._LabTest.Entity
            ' The second test lets the block run on a reference that was never loaded or assigned,
            ' even when value equals the current entity. For example, assigning Nothing to a new
            ' instance still marks the reference assigned and zeroes both keys.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._LabTest.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    ' The reference is cleared before this row leaves the old parent's set. A
                    ' detach callback that assigns LabTest = Nothing then finds Nothing already
                    ' stored, and its equality test stops it.
                    Me._LabTest.Entity = Nothing
                    previousValue.LabTestCSBPPlants.Remove(Me)
                End If
                Me._LabTest.Entity = value
                If (Not (value) Is Nothing) Then
                    value.LabTestCSBPPlants.Add(Me)
                    ' Keys are written to the fields directly because the LabTestID and UserID
                    ' setters would throw now that the reference holds a value. No change
                    ' notification is raised for the two keys.
                    Me._LabTestID = value.LabTestID
                    Me._UserID = value.UserID
                Else
                    ' Nothing converts to 0 for Integer, so clearing the reference leaves both key
                    ' fields at 0.
                    Me._LabTestID = Nothing
                    Me._UserID = Nothing
                End If
                Me.SendPropertyChanged("LabTest")
            End If
        End Set
    End Property

    Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        If ((Me.PropertyChangingEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Me.PropertyChangedEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
