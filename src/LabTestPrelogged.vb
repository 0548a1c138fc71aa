''' <summary>
''' Entity mapped to dbo.LabTestPrelogged: a sample logged before it reaches the lab. It finds its
''' lab test by UserID and Barcode and its paddock section by PaddockSectionID and UserID.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.LabTestPrelogged")>  _
Partial Public Class LabTestPrelogged
    Implements Global.System.ComponentModel.INotifyPropertyChanging, Global.System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Shared args with an empty property name, reused for every changing notification so none
    ''' needs its own allocation.
    ''' </summary>
    Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    Private _CentralLabTestPreloggedID As Integer

    Private _UserID As Integer

    Private _LabTestPreloggedID As Integer

    Private _Barcode As String

    ''' <summary>
    ''' Nothing means no paddock section. Together with UserID this value is the key into
    ''' PaddockSection, and its setter is blocked while that reference holds a value.
    ''' </summary>
    Private _PaddockSectionID As System.Nullable(Of Integer)

    Private _ParentLabTestPreloggedID As System.Nullable(Of Integer)

    Private _PurchaseOrderNo As String

    Private _Product As String

    Private _EvaluationID As System.Nullable(Of Integer)

    Private _SampleDepthFrom As System.Nullable(Of Decimal)

    Private _SampleDepthTo As System.Nullable(Of Decimal)

    Private _DateCreated As System.Nullable(Of Date)

    ''' <summary>
    ''' _LabTest is joined on UserID and Barcode, and _PaddockSection on PaddockSectionID and
    ''' UserID. _UserID therefore belongs to both foreign keys.
    ''' </summary>
    Private _LabTest As Global.System.Data.Linq.EntityRef(Of LabTest)

    Private _PaddockSection As Global.System.Data.Linq.EntityRef(Of PaddockSection)

    ''' <summary>
    ''' Paddock rows that point back to this prelogged sample through UserID and LabTestPreloggedID.
    ''' </summary>
    Private _LabTestPreloggedPaddocks As Global.System.Data.Linq.EntitySet(Of LabTestPreloggedPaddock)

    Public Sub New()
        MyBase.New
        ' The set is built with the attach and detach callbacks below, so adding or removing a
        ' paddock row also sets or clears that row's LabTestPrelogged back reference.
        Me._LabTestPreloggedPaddocks = New Global.System.Data.Linq.EntitySet(Of LabTestPreloggedPaddock)(AddressOf Me.attach_LabTestPreloggedPaddocks, AddressOf Me.detach_LabTestPreloggedPaddocks)
        Me._LabTest = CType(Nothing, Global.System.Data.Linq.EntityRef(Of LabTest))
        Me._PaddockSection = CType(Nothing, Global.System.Data.Linq.EntityRef(Of PaddockSection))
    End Sub

    ''' <summary>
    ''' Identity primary key. AutoSync.OnInsert copies the database-generated value into the storage
    ''' field after insert.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralLabTestPreloggedID", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property CentralLabTestPreloggedID() As Integer
        Get
            Return Me._CentralLabTestPreloggedID
        End Get
        Set
            If ((Me._CentralLabTestPreloggedID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._CentralLabTestPreloggedID = value
                Me.SendPropertyChanged("CentralLabTestPreloggedID")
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
                ' UserID is part of both foreign keys, so a value in either reference blocks the
                ' change. Reassign the association instead.
                If (Me._LabTest.HasLoadedOrAssignedValue OrElse Me._PaddockSection.HasLoadedOrAssignedValue) Then
                    Throw New Global.System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LabTestPreloggedID", DbType:="Int NOT NULL")>  _
    Public Property LabTestPreloggedID() As Integer
        Get
            Return Me._LabTestPreloggedID
        End Get
        Set
            ' Not guarded: this column only keys the child set as ThisKey of
            ' LabTestPreloggedPaddocks, not a foreign key held by this row.
            If ((Me._LabTestPreloggedID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._LabTestPreloggedID = value
                Me.SendPropertyChanged("LabTestPreloggedID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Barcode", DbType:="VarChar(20)")>  _
    Public Property Barcode() As String
        Get
            Return Me._Barcode
        End Get
        Set
            ' The shared String.Equals treats two Nothing values as equal and compares ordinally,
            ' so "ab12" to "AB12" counts as a change. Barcode with UserID is the key into LabTest,
            ' hence the guard.
            If (String.Equals(Me._Barcode, value) = false) Then
                If (Me._LabTest.HasLoadedOrAssignedValue) Then
                    Throw New Global.System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._Barcode = value
                Me.SendPropertyChanged("Barcode")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PaddockSectionID", DbType:="Int")>  _
    Public Property PaddockSectionID() As System.Nullable(Of Integer)
        Get
            Return Me._PaddockSectionID
        End Get
        Set
            ' Nullable Equals treats Nothing and 0 as different, so setting 0 on a field holding
            ' Nothing is a change and raises both events.
            If (Me._PaddockSectionID.Equals(value) = false) Then
                If (Me._PaddockSection.HasLoadedOrAssignedValue) Then
                    Throw New Global.System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._PaddockSectionID = value
                Me.SendPropertyChanged("PaddockSectionID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ParentLabTestPreloggedID", DbType:="Int")>  _
    Public Property ParentLabTestPreloggedID() As System.Nullable(Of Integer)
        Get
            Return Me._ParentLabTestPreloggedID
        End Get
        Set
            ' Plain nullable column with no association in this class, so no foreign key guard
            ' applies.
            If (Me._ParentLabTestPreloggedID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._ParentLabTestPreloggedID = value
                Me.SendPropertyChanged("ParentLabTestPreloggedID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter does no length check; the 20-character limit exists only in the column type.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PurchaseOrderNo", DbType:="VarChar(20)")>  _
    Public Property PurchaseOrderNo() As String
        Get
            Return Me._PurchaseOrderNo
        End Get
        Set
            If (String.Equals(Me._PurchaseOrderNo, value) = false) Then
                Me.SendPropertyChanging
                Me._PurchaseOrderNo = value
                Me.SendPropertyChanged("PurchaseOrderNo")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as PurchaseOrderNo; the column type allows 10 characters.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Product", DbType:="VarChar(10)")>  _
    Public Property Product() As String
        Get
            Return Me._Product
        End Get
        Set
            If (String.Equals(Me._Product, value) = false) Then
                Me.SendPropertyChanging
                Me._Product = value
                Me.SendPropertyChanged("Product")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EvaluationID", DbType:="Int")>  _
    Public Property EvaluationID() As System.Nullable(Of Integer)
        Get
            Return Me._EvaluationID
        End Get
        Set
            If (Me._EvaluationID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._EvaluationID = value
                Me.SendPropertyChanged("EvaluationID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SampleDepthFrom", DbType:="Decimal(18,2)")>  _
    Public Property SampleDepthFrom() As System.Nullable(Of Decimal)
        Get
            Return Me._SampleDepthFrom
        End Get
        Set
            ' Decimal equality is numeric, so changing 10.5 to 10.50 is not a change and raises
            ' nothing.
            If (Me._SampleDepthFrom.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._SampleDepthFrom = value
                Me.SendPropertyChanged("SampleDepthFrom")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SampleDepthTo", DbType:="Decimal(18,2)")>  _
    Public Property SampleDepthTo() As System.Nullable(Of Decimal)
        Get
            Return Me._SampleDepthTo
        End Get
        Set
            If (Me._SampleDepthTo.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._SampleDepthTo = value
                Me.SendPropertyChanged("SampleDepthTo")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateCreated", DbType:="DateTime")>  _
    Public Property DateCreated() As System.Nullable(Of Date)
        Get
            Return Me._DateCreated
        End Get
        Set
            ' Nothing and a set date compare unequal, so clearing or first setting the date always
            ' raises the events.
            If (Me._DateCreated.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._DateCreated = value
                Me.SendPropertyChanged("DateCreated")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="LabTestPrelogged_LabTestPreloggedPaddock", Storage:="_LabTestPreloggedPaddocks", ThisKey:="UserID,LabTestPreloggedID", OtherKey:="UserID,LabTestPreloggedID")>  _
    Public Property LabTestPreloggedPaddocks() As Global.System.Data.Linq.EntitySet(Of LabTestPreloggedPaddock)
        Get
            Return Me._LabTestPreloggedPaddocks
        End Get
        Set
            ' Assign replaces the contents of the existing set rather than the set object. The
            ' constructor's attach and detach callbacks therefore stay in effect for every moved
            ' row.
            Me._LabTestPreloggedPaddocks.Assign(value)
        End Set
    End Property

    ''' <summary>
    ''' The lab test is found by UserID and Barcode, not by LabTestPreloggedID.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="LabTest_LabTestPrelogged", Storage:="_LabTest", ThisKey:="UserID,Barcode", OtherKey:="UserID,Barcode", IsForeignKey:=true)>  _
    Public Property LabTest() As LabTest
        Get
            Return Me._LabTest.Entity
        End Get
        Set
            Dim previousValue As LabTest = Me._LabTest.Entity
            ' The block also runs when the reference was never loaded or assigned, even if value
            ' equals the stored entity. Assigning Nothing to a new instance thus marks the
            ' reference assigned and clears UserID and Barcode.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._LabTest.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    ' Clearing the reference before leaving the old parent's set means a callback
                    ' that assigns LabTest = Nothing back to this row finds nothing to change.
                    Me._LabTest.Entity = Nothing
                    previousValue.LabTestPreloggeds.Remove(Me)
                End If
                Me._LabTest.Entity = value
                If (Not (value) Is Nothing) Then
                    value.LabTestPreloggeds.Add(Me)
                    ' Copying UserID here also changes part of PaddockSection's key. Whichever of
                    ' the two associations is assigned last decides the UserID both keys use, and
                    ' no notification is raised for it.
                    Me._UserID = value.UserID
                    Me._Barcode = value.Barcode
                Else
                    ' Clearing leaves UserID at 0 and Barcode at Nothing.
                    Me._UserID = Nothing
                    Me._Barcode = Nothing
                End If
                Me.SendPropertyChanged("LabTest")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="PaddockSection_LabTestPrelogged", Storage:="_PaddockSection", ThisKey:="PaddockSectionID,UserID", OtherKey:="PaddockSectionID,UserID", IsForeignKey:=true)>  _
    Public Property PaddockSection() As PaddockSection
        Get
            Return Me._PaddockSection.Entity
        End Get
        Set
            Dim previousValue As PaddockSection = Me._PaddockSection.Entity
            ' Same rule as LabTest: it runs on an unequal value or on a reference not yet loaded
            ' or assigned.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._PaddockSection.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    Me._PaddockSection.Entity = Nothing
                    previousValue.LabTestPreloggeds.Remove(Me)
                End If
                Me._PaddockSection.Entity = value
                If (Not (value) Is Nothing) Then
                    value.LabTestPreloggeds.Add(Me)
                    ' Keys are copied into the fields directly because the PaddockSectionID and
                    ' UserID setters would throw while this reference holds a value.
                    Me._PaddockSectionID = value.PaddockSectionID
                    Me._UserID = value.UserID
                Else
                    ' PaddockSectionID becomes Nothing, while UserID becomes 0, since Nothing
                    ' converts to 0 for Integer.
                    Me._PaddockSectionID = Nothing
                    Me._UserID = Nothing
                End If
                Me.SendPropertyChanged("PaddockSection")
            End If
        End Set
    End Property

    Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        ' Raises only when a handler is attached, passing the shared name-less args.
        If ((Me.PropertyChangingEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        ' Each call builds new args carrying the name of the property that changed.
        If ((Me.PropertyChangedEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub

    Private Sub attach_LabTestPreloggedPaddocks(ByVal entity As LabTestPreloggedPaddock)
        ' Runs when a paddock row is added to LabTestPreloggedPaddocks. It raises changing on this
        ' parent first, then points the row's back reference at this sample.
        Me.SendPropertyChanging
        entity.LabTestPrelogged = Me
    End Sub

    Private Sub detach_LabTestPreloggedPaddocks(ByVal entity As LabTestPreloggedPaddock)
        Me.SendPropertyChanging
        ' Runs when a row leaves the set and clears the row's back reference to this sample.
        entity.LabTestPrelogged = Nothing
    End Sub
End Class
