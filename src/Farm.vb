' Maps each row of the dbo.Farm table onto one object through LINQ to SQL, with the same
' compare-then-notify setters used for the plain columns. A Farm is also linked to other entities:
' it is the parent of many Paddock rows through an EntitySet matched on FarmID and UserID. It
' holds foreign keys to one Organisation and one Contact through EntityRefs, and both of those
' keys include UserID. The Organisation and Contact setters keep both sides in step: they move the
' Farm from the old parent's Farms collection to the new one and copy the parent's key values into
' the key fields. The key setters refuse a change once the matching reference has been loaded or
' assigned.
Option Strict On

Imports System
Imports System.Data
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.Farm")>  _
Public Class Farm
    Implements INotifyPropertyChanging, INotifyPropertyChanged
	
    ''' <summary>
    ''' One shared instance serves every Farm; the empty name only signals that something is about
    ''' to change.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = new PropertyChangingEventArgs(String.Empty)
    
    Private _CentralFarmID As Integer
    
    Private _UserID As Integer
    
    Private _FarmID As Integer
    
    Private _OrganisationID As Integer
    
    Private _ContactID As Integer
    
    Private _FarmName As String
    
    Private _GeneralNotes As String
    
    Private _FertilizerNotes As String
    
    Private _UniqueRefOther As String
    
    Private _UniqueRefLocal As System.Guid
    
    Private _UniqueRefGlobal As System.Nullable(Of System.Guid)
    
    Private _DateCreated As Date
    
    Private _DateModified As Date
    
    Private _UpdateVer As System.Data.Linq.Binary
    
    Private _GPSDatumID As System.Nullable(Of Integer)
    
    Private _GPSGridID As System.Nullable(Of Integer)
    
    Private _GPSFormatID As System.Nullable(Of Integer)
    
    ''' <summary>
    ''' Child Paddocks. The set is created in the constructor together with the callbacks that keep
    ''' each child's Farm reference in step.
    ''' </summary>
    Private _Paddocks As EntitySet(Of Paddock)
    
    ''' <summary>
    ''' Besides the Organisation itself, the EntityRef records through HasLoadedOrAssignedValue
    ''' whether it has been loaded or assigned. The OrganisationID and UserID setters check that
    ''' flag.
    ''' </summary>
    Private _Organisation As EntityRef(Of Organisation)
    
    Private _Contact As EntityRef(Of Contact)
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
	
    Public Sub New()
        MyBase.New
        ' The EntitySet calls attach_Paddocks when a Paddock is added and detach_Paddocks when one
        ' is removed. Without these callbacks the collection and the children's Farm references
        ' could disagree.
        Me._Paddocks = New EntitySet(Of Paddock)(AddressOf Me.attach_Paddocks, AddressOf Me.detach_Paddocks)
        Me._Organisation = New EntityRef(Of Organisation)()
        Me._Contact = New EntityRef(Of Contact)()
    End Sub
    
    ''' <summary>
    ''' Identity primary key that the database fills in on insert and that AutoSync copies back
    ''' afterwards.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralFarmID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property CentralFarmID() As Integer
        Get
            Return Me._CentralFarmID
        End Get
        Set
            If ((Me._CentralFarmID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._CentralFarmID = value
                Me.SendPropertyChanged("CentralFarmID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' UserID is part of both foreign keys, Organisation_Farm and Contact_Farm, and of the key that
    ''' matches Paddocks.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property UserID() As Integer
        Get
            Return Me._UserID
        End Get
        Set
            If ((Me._UserID = value)  _
                        = false) Then
                ' Because both foreign keys share UserID, a change is refused if either reference
                ' is loaded or assigned. For example, once Contact has been read, changing UserID
                ' from 5 to 6 throws ForeignKeyReferenceAlreadyHasValueException even if
                ' Organisation was never touched. Setting the same value never throws, because the
                ' equality test comes first.
                If ((Me._Organisation.HasLoadedOrAssignedValue OrElse Me._Contact.HasLoadedOrAssignedValue) _
                            = true) Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FarmID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property FarmID() As Integer
        Get
            Return Me._FarmID
        End Get
        Set
            If ((Me._FarmID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._FarmID = value
                Me.SendPropertyChanged("FarmID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OrganisationID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property OrganisationID() As Integer
        Get
            Return Me._OrganisationID
        End Get
        Set
            If ((Me._OrganisationID = value)  _
                        = false) Then
                ' Only the Organisation reference locks OrganisationID. To change it afterwards,
                ' assign a different Organisation instead.
                If Me._Organisation.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._OrganisationID = value
                Me.SendPropertyChanged("OrganisationID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ContactID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property ContactID() As Integer
        Get
            Return Me._ContactID
        End Get
        Set
            If ((Me._ContactID = value)  _
                        = false) Then
                ' Only the Contact reference locks ContactID. To change it afterwards, assign a
                ' different Contact instead.
                If Me._Contact.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._ContactID = value
                Me.SendPropertyChanged("ContactID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FarmName", DbType:="VarChar(100) NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property FarmName() As String
        Get
            Return Me._FarmName
        End Get
        Set
            ' The shared String.Equals compares ordinally and case-sensitively and accepts
            ' Nothing. Changing "Farm" to "farm" therefore counts as a change and raises events.
            If (String.Equals(Me._FarmName, value) = false) Then
                Me.SendPropertyChanging
                Me._FarmName = value
                Me.SendPropertyChanged("FarmName")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' A Text column without NOT NULL, so Nothing is a valid value here and in FertilizerNotes.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GeneralNotes", DbType:="Text", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property GeneralNotes() As String
        Get
            Return Me._GeneralNotes
        End Get
        Set
            If (String.Equals(Me._GeneralNotes, value) = false) Then
                Me.SendPropertyChanging
                Me._GeneralNotes = value
                Me.SendPropertyChanged("GeneralNotes")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FertilizerNotes", DbType:="Text", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property FertilizerNotes() As String
        Get
            Return Me._FertilizerNotes
        End Get
        Set
            If (String.Equals(Me._FertilizerNotes, value) = false) Then
                Me.SendPropertyChanging
                Me._FertilizerNotes = value
                Me.SendPropertyChanged("FertilizerNotes")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UniqueRefOther", DbType:="VarChar(15)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property UniqueRefOther() As String
        Get
            Return Me._UniqueRefOther
        End Get
        Set
            If (String.Equals(Me._UniqueRefOther, value) = false) Then
                Me.SendPropertyChanging
                Me._UniqueRefOther = value
                Me.SendPropertyChanged("UniqueRefOther")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UniqueRefLocal", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property UniqueRefLocal() As System.Guid
        Get
            Return Me._UniqueRefLocal
        End Get
        Set
            ' Guid equality compares all of the value's bytes.
            If ((Me._UniqueRefLocal = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._UniqueRefLocal = value
                Me.SendPropertyChanged("UniqueRefLocal")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UniqueRefGlobal", DbType:="UniqueIdentifier", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property UniqueRefGlobal() As System.Nullable(Of System.Guid)
        Get
            Return Me._UniqueRefGlobal
        End Get
        Set
            ' Nullable.Equals treats two Nothing values as equal, so clearing an already empty
            ' value raises nothing.
            If (Me._UniqueRefGlobal.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._UniqueRefGlobal = value
                Me.SendPropertyChanged("UniqueRefGlobal")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateCreated", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DateCreated() As Date
        Get
            Return Me._DateCreated
        End Get
        Set
            If ((Me._DateCreated = value)  _
                        = false) Then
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
            If ((Me._DateModified = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._DateModified = value
                Me.SendPropertyChanged("DateModified")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' rowversion column used for concurrency checks on update and delete, reloaded after every
    ''' insert and update.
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GPSDatumID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property GPSDatumID() As System.Nullable(Of Integer)
        Get
            Return Me._GPSDatumID
        End Get
        Set
            If (Me._GPSDatumID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._GPSDatumID = value
                Me.SendPropertyChanged("GPSDatumID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GPSGridID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property GPSGridID() As System.Nullable(Of Integer)
        Get
            Return Me._GPSGridID
        End Get
        Set
            If (Me._GPSGridID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._GPSGridID = value
                Me.SendPropertyChanged("GPSGridID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GPSFormatID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property GPSFormatID() As System.Nullable(Of Integer)
        Get
            Return Me._GPSFormatID
        End Get
        Set
            If (Me._GPSFormatID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._GPSFormatID = value
                Me.SendPropertyChanged("GPSFormatID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Farm is the parent side, so there is no IsForeignKey. Keys pair in the order listed: FarmID
    ''' with Paddock.FarmID and UserID with Paddock.UserID.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Farm_Paddock", Storage:="_Paddocks", ThisKey:="FarmID,UserID", OtherKey:="FarmID,UserID")>  _
    Public Property Paddocks() As EntitySet(Of Paddock)
        Get
            Return Me._Paddocks
        End Get
        Set
            ' Assign replaces the contents of the existing set instead of the field itself, so the
            ' attach and detach callbacks stay attached.
            Me._Paddocks.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' IsForeignKey means Farm holds the key. OrganisationID pairs with Organisation.OrganisationID
    ''' and UserID with Organisation.UserID.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Organisation_Farm", Storage:="_Organisation", ThisKey:="OrganisationID,UserID", OtherKey:="OrganisationID,UserID", IsForeignKey:=true)>  _
    Public Property Organisation() As Organisation
        Get
            Return Me._Organisation.Entity
        End Get
        Set
            ' The old parent is captured before the reference is overwritten, so the Farm can
            ' later be removed from that parent's Farms collection.
            Dim previousValue As Organisation = Me._Organisation.Entity
            ' The second test lets an assignment go ahead when the reference has never been loaded
            ' or assigned, even if the value matches. For example, for a new Farm with
            ' OrganisationID 7, assigning Nothing still runs, resets OrganisationID and UserID to
            ' 0 and marks the reference as assigned.
            If ((Object.Equals(previousValue, value) = false) _
                        OrElse (Me._Organisation.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing)  _
                            = false) Then
                    ' The reference is emptied before the removal. If the removal leads back into
                    ' this setter with Nothing, both sides are then equal and the reference counts
                    ' as assigned, so the setter stops at once.
                    Me._Organisation.Entity = Nothing
                    previousValue.Farms.Remove(Me)
                End If
                Me._Organisation.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    value.Farms.Add(Me)
                    ' The keys are written to the fields directly, because the key setters would
                    ' now throw with the reference assigned. Only the change to "Organisation" is
                    ' announced.
                    Me._OrganisationID = value.OrganisationID
                    Me._UserID = value.UserID
                Else
                    ' CType(Nothing, Integer) is 0. Zeroing UserID here also changes the UserID
                    ' that the Contact key relies on.
                    Me._OrganisationID = CType(Nothing, Integer)
                    Me._UserID = CType(Nothing, Integer)
                End If
                Me.SendPropertyChanged("Organisation")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Contact_Farm", Storage:="_Contact", ThisKey:="UserID,ContactID", OtherKey:="UserID,ContactID", IsForeignKey:=true)>  _
    Public Property Contact() As Contact
        Get
            Return Me._Contact.Entity
        End Get
        Set
            Dim previousValue As Contact = Me._Contact.Entity
            If ((Object.Equals(previousValue, value) = false) _
                        OrElse (Me._Contact.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing)  _
                            = false) Then
                    Me._Contact.Entity = Nothing
                    previousValue.Farms.Remove(Me)
                End If
                Me._Contact.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    value.Farms.Add(Me)
                    ' Both association setters write _UserID, so the one assigned last decides it.
                    ' For example, an Organisation with UserID 3 followed by a Contact with UserID
                    ' 4 leaves UserID at 4.
                    Me._UserID = value.UserID
                    Me._ContactID = value.ContactID
                Else
                    ' Clearing Contact zeroes UserID and ContactID, and UserID is also part of the
                    ' Organisation key.
                    Me._UserID = CType(Nothing, Integer)
                    Me._ContactID = CType(Nothing, Integer)
                End If
                Me.SendPropertyChanged("Contact")
            End If
        End Set
    End Property
    
    Protected Overridable Sub SendPropertyChanging()
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
    
    ''' <summary>
    ''' Raising PropertyChanging first lets the change tracker see this Farm before the collection
    ''' changes. The child's Farm is then pointed at this instance.
    ''' </summary>
    Private Sub attach_Paddocks(ByVal entity As Paddock)
        Me.SendPropertyChanging
        entity.Farm = Me
    End Sub
    
    ''' <summary>
    ''' When a Paddock leaves the collection, its Farm reference is set to Nothing after
    ''' PropertyChanging is raised.
    ''' </summary>
    Private Sub detach_Paddocks(ByVal entity As Paddock)
        Me.SendPropertyChanging
        entity.Farm = Nothing
    End Sub
End Class
