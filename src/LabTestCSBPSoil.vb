' Maps one row of dbo.LabTestCSBPSoil to an object that a LINQ to SQL DataContext can load, track
' and save. Each column property writes its backing field only when the new value differs. It
' raises PropertyChanging before the write and PropertyChanged after, and that is how the change
' tracker learns which rows and columns to update. UserID and LabTestID together form the key that
' links the row to both a LabTest parent and a LabTestCSBP parent, so both association properties
' and both key properties share that pair of fields. Optimistic concurrency rests on the UpdateVer
' row version alone, because every other column opts out of update checks.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.LabTestCSBPSoil")> _
Public Class LabTestCSBPSoil
    Implements INotifyPropertyChanging, INotifyPropertyChanged
    
    ''' <summary>
    ''' Every PropertyChanging event receives this one shared instance. Its empty property name
    ''' tells listeners only that some property of this entity is about to change, and reusing it
    ''' avoids an allocation on each write.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    ''' <summary>
    ''' Database-generated identity and primary key. On a new object it stays 0 until the insert
    ''' completes and AutoSync copies the generated value back.
    ''' </summary>
    Private _CentralLabTestID As Integer
    
    ''' <summary>
    ''' With _LabTestID, this is the composite foreign key to both parents. The association setters
    ''' write this field directly, so it can change without a UserID notification.
    ''' </summary>
    Private _UserID As Integer
    
    ''' <summary>
    ''' Second half of the key pair shared by the LabTest and LabTestCSBP associations.
    ''' </summary>
    Private _LabTestID As Integer
    
    ''' <summary>
    ''' Nullable columns hold Nothing for a SQL NULL, which is distinct from 0.
    ''' </summary>
    Private _SampleDepthFrom As System.Nullable(Of Double)
    
    Private _SampleDepthTo As System.Nullable(Of Double)
    
    Private _PU0PastureGrazingUseID As System.Nullable(Of Integer)
    
    Private _PU0PastureGrazingUseOther As String
    
    Private _PU0PastureTargetYield As System.Nullable(Of Double)
    
    Private _PU0PastureTargetDSE As System.Nullable(Of Double)
    
    Private _PU0PastureLegumePercent As System.Nullable(Of Double)
    
    Private _PUm1BacreCropID As System.Nullable(Of Integer)
    
    Private _PUm1LupinYield As System.Nullable(Of Double)
    
    Private _PUm1LupinHIID As System.Nullable(Of Integer)
    
    Private _PUm1PastureProduction As System.Nullable(Of Double)
    
    Private _PUm1PastureDSE As System.Nullable(Of Double)
    
    Private _PUm1PastureLegumePercent As System.Nullable(Of Double)
    
    Private _PUm2BacreCropID As System.Nullable(Of Integer)
    
    Private _PUm2LupinYield As System.Nullable(Of Double)
    
    Private _PUm2LupinHIID As System.Nullable(Of Integer)
    
    Private _PUm2PastureProduction As System.Nullable(Of Double)
    
    Private _PUm2PastureDSE As System.Nullable(Of Double)
    
    Private _PUm2PastureLegumePercent As System.Nullable(Of Double)
    
    Private _GravelPercent As System.Nullable(Of Double)
    
    Private _CSBPSoilTextureID As System.Nullable(Of Integer)
    
    Private _SoilColour As String
    
    Private _DateCreated As Date
    
    Private _DateModified As Date
    
    ''' <summary>
    ''' Row version produced by the server. The mapping makes it the only concurrency token for this
    ''' entity.
    ''' </summary>
    Private _UpdateVer As System.Data.Linq.Binary
    
    ''' <summary>
    ''' Holds the LabTest parent. HasLoadedOrAssignedValue on this field and on _LabTestCSBP decides
    ''' whether the key properties may still be set directly.
    ''' </summary>
    Private _LabTest As EntityRef(Of LabTest)
    
    Private _LabTestCSBP As EntityRef(Of LabTestCSBP)
    
    Public Sub New()
        MyBase.New
        ' Assigning Nothing to an EntityRef structure gives its default: an empty reference with
        ' nothing loaded or assigned. This keeps both key properties writable until a parent is
        ' attached.
        Me._LabTest = Nothing
        Me._LabTestCSBP = Nothing
    End Sub
    
    ''' <summary>
    ''' AutoSync.OnInsert makes the DataContext read the identity back after SubmitChanges inserts
    ''' the row. IsDbGenerated leaves the column out of the INSERT, so a value set here before
    ''' insert is not sent.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralLabTestID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property CentralLabTestID() As Integer
        Get
            Return Me._CentralLabTestID
        End Get
        Set
            ' Only a real change raises notifications, so reassigning the same id leaves the
            ' entity unmodified in the tracker.
            If ((Me._CentralLabTestID = value)  _
                        = false) Then 
                ' Raised before the write so that a tracker listening here can capture the
                ' original values first.
                Me.SendPropertyChanging
                Me._CentralLabTestID = value
                Me.SendPropertyChanged("CentralLabTestID")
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
                ' Once either parent reference is loaded or assigned, the key must follow that
                ' parent, and a direct write would make key and reference disagree, so it throws
                ' instead. The check covers both associations because they share this key.
                If ((Me._LabTest.HasLoadedOrAssignedValue OrElse Me._LabTestCSBP.HasLoadedOrAssignedValue)  _
                            = true) Then 
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LabTestID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property LabTestID() As Integer
        Get
            Return Me._LabTestID
        End Get
        Set
            If ((Me._LabTestID = value)  _
                        = false) Then 
                ' Same guard as UserID, because LabTestID is the other half of the key shared with
                ' both parent references.
                If ((Me._LabTest.HasLoadedOrAssignedValue OrElse Me._LabTestCSBP.HasLoadedOrAssignedValue)  _
                            = true) Then 
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._LabTestID = value
                Me.SendPropertyChanged("LabTestID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' UpdateCheck.Never keeps this column out of the WHERE clause of updates and deletes, so
    ''' conflicts are detected through UpdateVer only.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SampleDepthFrom", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property SampleDepthFrom() As System.Nullable(Of Double)
        Get
            Return Me._SampleDepthFrom
        End Get
        Set
            ' Nullable Equals treats two Nothing values as equal and otherwise compares the
            ' contained values. Writing Nothing over Nothing therefore raises no events.
            If (Me._SampleDepthFrom.Equals(value) = false) Then 
                Me.SendPropertyChanging
                Me._SampleDepthFrom = value
                Me.SendPropertyChanged("SampleDepthFrom")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SampleDepthTo", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property SampleDepthTo() As System.Nullable(Of Double)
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PU0PastureGrazingUseID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PU0PastureGrazingUseID() As System.Nullable(Of Integer)
        Get
            Return Me._PU0PastureGrazingUseID
        End Get
        Set
            If (Me._PU0PastureGrazingUseID.Equals(value) = false) Then 
                Me.SendPropertyChanging
                Me._PU0PastureGrazingUseID = value
                Me.SendPropertyChanged("PU0PastureGrazingUseID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The setter enforces no length, so the 50-character limit of the column is met or not only
    ''' when the database receives the value.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PU0PastureGrazingUseOther", DbType:="VarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PU0PastureGrazingUseOther() As String
        Get
            Return Me._PU0PastureGrazingUseOther
        End Get
        Set
            ' String.Equals is ordinal and case-sensitive and treats two Nothing values as equal.
            ' Changing "Red" to "red" counts as a change; Nothing to Nothing does not.
            If (String.Equals(Me._PU0PastureGrazingUseOther, value) = false) Then 
                Me.SendPropertyChanging
                Me._PU0PastureGrazingUseOther = value
                Me.SendPropertyChanged("PU0PastureGrazingUseOther")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PU0PastureTargetYield", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PU0PastureTargetYield() As System.Nullable(Of Double)
        Get
            Return Me._PU0PastureTargetYield
        End Get
        Set
            If (Me._PU0PastureTargetYield.Equals(value) = false) Then 
                Me.SendPropertyChanging
                Me._PU0PastureTargetYield = value
                Me.SendPropertyChanged("PU0PastureTargetYield")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PU0PastureTargetDSE", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PU0PastureTargetDSE() As System.Nullable(Of Double)
        Get
            Return Me._PU0PastureTargetDSE
        End Get
        Set
            If (Me._PU0PastureTargetDSE.Equals(value) = false) Then 
                Me.SendPropertyChanging
                Me._PU0PastureTargetDSE = value
                Me.SendPropertyChanged("PU0PastureTargetDSE")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PU0PastureLegumePercent", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PU0PastureLegumePercent() As System.Nullable(Of Double)
        Get
            Return Me._PU0PastureLegumePercent
        End Get
        Set
            If (Me._PU0PastureLegumePercent.Equals(value) = false) Then 
                Me.SendPropertyChanging
                Me._PU0PastureLegumePercent = value
                Me.SendPropertyChanged("PU0PastureLegumePercent")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The PUm1 group and the PUm2 group further down map the same six columns each. All twelve use
    ''' the nullable compare-then-notify pattern with no cross-field rules.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PUm1BacreCropID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PUm1BacreCropID() As System.Nullable(Of Integer)
        Get
            Return Me._PUm1BacreCropID
        End Get
        Set
            If (Me._PUm1BacreCropID.Equals(value) = false) Then 
                Me.SendPropertyChanging
                Me._PUm1BacreCropID = value
                Me.SendPropertyChanged("PUm1BacreCropID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Stored as given, with no range or unit check in this class.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PUm1LupinYield", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PUm1LupinYield() As System.Nullable(Of Double)
        Get
            Return Me._PUm1LupinYield
        End Get
        Set
            If (Me._PUm1LupinYield.Equals(value) = false) Then 
                Me.SendPropertyChanging
                Me._PUm1LupinYield = value
                Me.SendPropertyChanged("PUm1LupinYield")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Plain nullable id; no association is mapped for it here, so no reference keeps it in step.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PUm1LupinHIID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PUm1LupinHIID() As System.Nullable(Of Integer)
        Get
            Return Me._PUm1LupinHIID
        End Get
        Set
            If (Me._PUm1LupinHIID.Equals(value) = false) Then 
                Me.SendPropertyChanging
                Me._PUm1LupinHIID = value
                Me.SendPropertyChanged("PUm1LupinHIID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PUm1PastureProduction", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PUm1PastureProduction() As System.Nullable(Of Double)
        Get
            Return Me._PUm1PastureProduction
        End Get
        Set
            If (Me._PUm1PastureProduction.Equals(value) = false) Then 
                Me.SendPropertyChanging
                Me._PUm1PastureProduction = value
                Me.SendPropertyChanged("PUm1PastureProduction")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PUm1PastureDSE", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PUm1PastureDSE() As System.Nullable(Of Double)
        Get
            Return Me._PUm1PastureDSE
        End Get
        Set
            If (Me._PUm1PastureDSE.Equals(value) = false) Then 
                Me.SendPropertyChanging
                Me._PUm1PastureDSE = value
                Me.SendPropertyChanged("PUm1PastureDSE")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PUm1PastureLegumePercent", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PUm1PastureLegumePercent() As System.Nullable(Of Double)
        Get
            Return Me._PUm1PastureLegumePercent
        End Get
        Set
            If (Me._PUm1PastureLegumePercent.Equals(value) = false) Then 
                Me.SendPropertyChanging
                Me._PUm1PastureLegumePercent = value
                Me.SendPropertyChanged("PUm1PastureLegumePercent")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Second group of six, mirroring the PUm1 columns one for one.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PUm2BacreCropID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PUm2BacreCropID() As System.Nullable(Of Integer)
        Get
            Return Me._PUm2BacreCropID
        End Get
        Set
            If (Me._PUm2BacreCropID.Equals(value) = false) Then 
                Me.SendPropertyChanging
                Me._PUm2BacreCropID = value
                Me.SendPropertyChanged("PUm2BacreCropID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PUm2LupinYield", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PUm2LupinYield() As System.Nullable(Of Double)
        Get
            Return Me._PUm2LupinYield
        End Get
        Set
            If (Me._PUm2LupinYield.Equals(value) = false) Then 
                Me.SendPropertyChanging
                Me._PUm2LupinYield = value
                Me.SendPropertyChanged("PUm2LupinYield")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PUm2LupinHIID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PUm2LupinHIID() As System.Nullable(Of Integer)
        Get
            Return Me._PUm2LupinHIID
        End Get
        Set
            If (Me._PUm2LupinHIID.Equals(value) = false) Then 
                Me.SendPropertyChanging
                Me._PUm2LupinHIID = value
                Me.SendPropertyChanged("PUm2LupinHIID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PUm2PastureProduction", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PUm2PastureProduction() As System.Nullable(Of Double)
        Get
            Return Me._PUm2PastureProduction
        End Get
        Set
            If (Me._PUm2PastureProduction.Equals(value) = false) Then 
                Me.SendPropertyChanging
                Me._PUm2PastureProduction = value
                Me.SendPropertyChanged("PUm2PastureProduction")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PUm2PastureDSE", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PUm2PastureDSE() As System.Nullable(Of Double)
        Get
            Return Me._PUm2PastureDSE
        End Get
        Set
            If (Me._PUm2PastureDSE.Equals(value) = false) Then 
                Me.SendPropertyChanging
                Me._PUm2PastureDSE = value
                Me.SendPropertyChanged("PUm2PastureDSE")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PUm2PastureLegumePercent", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PUm2PastureLegumePercent() As System.Nullable(Of Double)
        Get
            Return Me._PUm2PastureLegumePercent
        End Get
        Set
            If (Me._PUm2PastureLegumePercent.Equals(value) = false) Then 
                Me.SendPropertyChanging
                Me._PUm2PastureLegumePercent = value
                Me.SendPropertyChanged("PUm2PastureLegumePercent")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' No range is enforced here; any Double, including a negative value or one above 100, is
    ''' stored as given.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GravelPercent", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property GravelPercent() As System.Nullable(Of Double)
        Get
            Return Me._GravelPercent
        End Get
        Set
            If (Me._GravelPercent.Equals(value) = false) Then 
                Me.SendPropertyChanging
                Me._GravelPercent = value
                Me.SendPropertyChanged("GravelPercent")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Like the other nullable ids, this has no mapped association, so only the caller decides its
    ''' value.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CSBPSoilTextureID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property CSBPSoilTextureID() As System.Nullable(Of Integer)
        Get
            Return Me._CSBPSoilTextureID
        End Get
        Set
            If (Me._CSBPSoilTextureID.Equals(value) = false) Then 
                Me.SendPropertyChanging
                Me._CSBPSoilTextureID = value
                Me.SendPropertyChanged("CSBPSoilTextureID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Compared with ordinal, case-sensitive String.Equals like the other VarChar column.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SoilColour", DbType:="VarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property SoilColour() As String
        Get
            Return Me._SoilColour
        End Get
        Set
            If (String.Equals(Me._SoilColour, value) = false) Then 
                Me.SendPropertyChanging
                Me._SoilColour = value
                Me.SendPropertyChanged("SoilColour")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Non-nullable and compared with =, so only a different value raises events. Nothing in this
    ''' class sets either timestamp, so they keep whatever the caller or loaded row supplies.
    ''' </summary>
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
    ''' IsVersion marks this as the row version for optimistic concurrency. AutoSync.Always
    ''' refreshes it after every insert and update, so the next update compares against the current
    ''' server value.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UpdateVer", AutoSync:=AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=false, IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property UpdateVer() As System.Data.Linq.Binary
        Get
            Return Me._UpdateVer
        End Get
        Set
            ' Object.Equals handles Nothing on either side before deferring to Binary's own
            ' Equals.
            If (Object.Equals(Me._UpdateVer, value) = false) Then 
                Me.SendPropertyChanging
                Me._UpdateVer = value
                Me.SendPropertyChanged("UpdateVer")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' ThisKey and OtherKey pair UserID and LabTestID here with the same two columns on LabTest.
    ''' IsForeignKey marks this class as the child side.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="LabTest_LabTestCSBPSoil", Storage:="_LabTest", ThisKey:="UserID,LabTestID", OtherKey:="UserID,LabTestID", IsForeignKey:=true)>  _
    Public Property LabTest() As LabTest
        Get
            Return Me._LabTest.Entity
        End Get
        Set
            Dim previousValue As LabTest = Me._LabTest.Entity
            ' The second test lets the first assignment through even when it equals the current
            ' empty value. Assigning Nothing to a never-loaded reference therefore still marks it
            ' as assigned and locks both key properties.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._LabTest.HasLoadedOrAssignedValue = false)) Then 
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then 
                    ' The reference is cleared before the row leaves the old parent's collection,
                    ' so any call back into this setter with Nothing finds no difference and does
                    ' nothing.
                    Me._LabTest.Entity = Nothing
                    previousValue.LabTestCSBPSoils.Remove(Me)
                End If
                Me._LabTest.Entity = value
                If (Not (value) Is Nothing) Then 
                    ' Joining the new parent's collection keeps both sides consistent in memory
                    ' before any save.
                    value.LabTestCSBPSoils.Add(Me)
                    ' The key fields are copied from the parent without their own change events.
                    ' For example, a parent with UserID 7 and LabTestID 42 leaves this row with 7
                    ' and 42. Because LabTestCSBP uses the same two fields, this also changes the
                    ' key behind that association without touching its reference.
                    Me._UserID = value.UserID
                    Me._LabTestID = value.LabTestID
                Else
                    ' CType(Nothing, Integer) is 0, so detaching leaves both key fields at 0.
                    Me._UserID = CType(Nothing,Integer)
                    Me._LabTestID = CType(Nothing,Integer)
                End If
                Me.SendPropertyChanged("LabTest")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Second parent over the same UserID and LabTestID pair. Its setter mirrors LabTest's, so
    ''' whichever of the two is assigned last decides the stored key.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="LabTestCSBP_LabTestCSBPSoil", Storage:="_LabTestCSBP", ThisKey:="UserID,LabTestID", OtherKey:="UserID,LabTestID", IsForeignKey:=true)>  _
    Public Property LabTestCSBP() As LabTestCSBP
        Get
            Return Me._LabTestCSBP.Entity
        End Get
        Set
            Dim previousValue As LabTestCSBP = Me._LabTestCSBP.Entity
            ' As with LabTest, a first assignment passes even if it equals the empty current
            ' value.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._LabTestCSBP.HasLoadedOrAssignedValue = false)) Then 
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then 
                    ' Cleared before removal from the old parent's collection, so a re-entrant
                    ' call with Nothing finds no change.
                    Me._LabTestCSBP.Entity = Nothing
                    previousValue.LabTestCSBPSoils.Remove(Me)
                End If
                Me._LabTestCSBP.Entity = value
                If (Not (value) Is Nothing) Then 
                    ' Adds this row to the new parent's collection and then overwrites the shared
                    ' key fields from that parent.
                    value.LabTestCSBPSoils.Add(Me)
                    Me._UserID = value.UserID
                    Me._LabTestID = value.LabTestID
                Else
                    ' Setting this reference to Nothing zeroes the key that LabTest also relies
                    ' on.
                    Me._UserID = CType(Nothing,Integer)
                    Me._LabTestID = CType(Nothing,Integer)
                End If
                Me.SendPropertyChanged("LabTestCSBP")
            End If
        End Set
    End Property
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' PropertyChangingEvent is the hidden field Visual Basic generates for the event. Testing it
    ''' skips raising when no handler is attached.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Me.PropertyChangingEvent Is Nothing)  _
                    = false) Then 
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    ''' <summary>
    ''' A new args object carries the property's name, unlike the shared empty one sent for
    ''' changing.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Me.PropertyChangedEvent Is Nothing)  _
                    = false) Then 
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
