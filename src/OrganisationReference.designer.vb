
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.OrganisationReference")>  _
Public Class OrganisationReference
    Implements Global.System.ComponentModel.INotifyPropertyChanging, Global.System.ComponentModel.INotifyPropertyChanged
    
    Private _CentralOrganisationReferenceID As Integer
    
    Private _UserID As Integer
    
    Private _OrganisationReferenceID As Integer
    
    Private _OrganisationID As Integer
    
    Private _Reference As String
    
    Private _DateCreated As Date
    
    Private _DateModified As Date
    
    Private _UpdateVer As Global.System.Data.Linq.Binary
    
    Private _UniqueRefLocal As System.Guid
    
    Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralOrganisationReferenceID", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property CentralOrganisationReferenceID() As Integer
        Get
            Return Me._CentralOrganisationReferenceID
        End Get
        Set
            If ((Me._CentralOrganisationReferenceID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._CentralOrganisationReferenceID = value
                Me.SendPropertyChanged("CentralOrganisationReferenceID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="Int NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property UserID() As Integer
        Get
            Return Me._UserID
        End Get
        Set
            If ((Me._UserID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OrganisationReferenceID", DbType:="Int NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property OrganisationReferenceID() As Integer
        Get
            Return Me._OrganisationReferenceID
        End Get
        Set
            If ((Me._OrganisationReferenceID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._OrganisationReferenceID = value
                Me.SendPropertyChanged("OrganisationReferenceID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OrganisationID", DbType:="Int NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property OrganisationID() As Integer
        Get
            Return Me._OrganisationID
        End Get
        Set
            If ((Me._OrganisationID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._OrganisationID = value
                Me.SendPropertyChanged("OrganisationID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Reference", DbType:="VarChar(15) NOT NULL", CanBeNull:=false, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Reference() As String
        Get
            Return Me._Reference
        End Get
        Set
            If (String.Equals(Me._Reference, value) = false) Then
                Me.SendPropertyChanging
                Me._Reference = value
                Me.SendPropertyChanged("Reference")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateCreated", DbType:="DateTime NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateModified", DbType:="DateTime NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UpdateVer", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=false, IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property UpdateVer() As Global.System.Data.Linq.Binary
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UniqueRefLocal", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property UniqueRefLocal() As System.Guid
        Get
            Return Me._UniqueRefLocal
        End Get
        Set
            If ((Me._UniqueRefLocal = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._UniqueRefLocal = value
                Me.SendPropertyChanged("UniqueRefLocal")
            End If
        End Set
    End Property
    
    Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub SendPropertyChanging()
        If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
                    = true) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
                    = true) Then
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.OtherBlend")>  _
Public Class OtherBlend
    Implements Global.System.ComponentModel.INotifyPropertyChanging, Global.System.ComponentModel.INotifyPropertyChanged
    
    Private _CentralOtherBlendID As Integer
    
    Private _UserID As Integer
    
    Private _OtherBlendID As Integer
    
    Private _OtherBlendName As String
    
    Private _FinenessPercent As System.Nullable(Of Double)
    
    Private _NeutralisingValue As System.Nullable(Of Double)
    
    Private _FPDApplicationTypeID As Integer
    
    Private _UniqueRefLocal As System.Guid
    
    Private _DateCreated As Date
    
    Private _DateModified As Date
    
    Private _UpdateVer As Global.System.Data.Linq.Binary
    
    Private _IsTestType As Boolean
    
    Private _SupplierID As System.Nullable(Of Integer)
    
    Private _Cost As System.Nullable(Of Decimal)
    
    Private _CostUnit As String
    
    Private _OtherBlendNutrients As Global.System.Data.Linq.EntitySet(Of OtherBlendNutrient)
    
    Private _RecommendationBlends As Global.System.Data.Linq.EntitySet(Of RecommendationBlend)
    
    Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)
    
    Public Sub New()
        MyBase.New
        Me._OtherBlendNutrients = New Global.System.Data.Linq.EntitySet(Of OtherBlendNutrient)(AddressOf Me.attach_OtherBlendNutrients, AddressOf Me.detach_OtherBlendNutrients)
        Me._RecommendationBlends = New Global.System.Data.Linq.EntitySet(Of RecommendationBlend)(AddressOf Me.attach_RecommendationBlends, AddressOf Me.detach_RecommendationBlends)
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralOtherBlendID", DbType:="Int NOT NULL", IsPrimaryKey:=true, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property CentralOtherBlendID() As Integer
        Get
            Return Me._CentralOtherBlendID
        End Get
        Set
            If ((Me._CentralOtherBlendID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._CentralOtherBlendID = value
                Me.SendPropertyChanged("CentralOtherBlendID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="Int NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property UserID() As Integer
        Get
            Return Me._UserID
        End Get
        Set
            If ((Me._UserID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OtherBlendID", DbType:="Int NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property OtherBlendID() As Integer
        Get
            Return Me._OtherBlendID
        End Get
        Set
            If ((Me._OtherBlendID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._OtherBlendID = value
                Me.SendPropertyChanged("OtherBlendID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OtherBlendName", DbType:="VarChar(50) NOT NULL", CanBeNull:=false, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property OtherBlendName() As String
        Get
            Return Me._OtherBlendName
        End Get
        Set
            If (String.Equals(Me._OtherBlendName, value) = false) Then
                Me.SendPropertyChanging
                Me._OtherBlendName = value
                Me.SendPropertyChanged("OtherBlendName")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FinenessPercent", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property FinenessPercent() As System.Nullable(Of Double)
        Get
            Return Me._FinenessPercent
        End Get
        Set
            If (Me._FinenessPercent.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._FinenessPercent = value
                Me.SendPropertyChanged("FinenessPercent")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NeutralisingValue", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property NeutralisingValue() As System.Nullable(Of Double)
        Get
            Return Me._NeutralisingValue
        End Get
        Set
            If (Me._NeutralisingValue.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._NeutralisingValue = value
                Me.SendPropertyChanged("NeutralisingValue")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FPDApplicationTypeID", DbType:="Int NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property FPDApplicationTypeID() As Integer
        Get
            Return Me._FPDApplicationTypeID
        End Get
        Set
            If ((Me._FPDApplicationTypeID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._FPDApplicationTypeID = value
                Me.SendPropertyChanged("FPDApplicationTypeID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UniqueRefLocal", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property UniqueRefLocal() As System.Guid
        Get
            Return Me._UniqueRefLocal
        End Get
        Set
            If ((Me._UniqueRefLocal = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._UniqueRefLocal = value
                Me.SendPropertyChanged("UniqueRefLocal")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateCreated", DbType:="DateTime NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateModified", DbType:="DateTime NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UpdateVer", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=false, IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property UpdateVer() As Global.System.Data.Linq.Binary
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IsTestType", DbType:="Bit NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property IsTestType() As Boolean
        Get
            Return Me._IsTestType
        End Get
        Set
            If ((Me._IsTestType = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._IsTestType = value
                Me.SendPropertyChanged("IsTestType")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SupplierID", DbType:="Int", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property SupplierID() As System.Nullable(Of Integer)
        Get
            Return Me._SupplierID
        End Get
        Set
            If (Me._SupplierID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._SupplierID = value
                Me.SendPropertyChanged("SupplierID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Cost", DbType:="Decimal(18,2)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Cost() As System.Nullable(Of Decimal)
        Get
            Return Me._Cost
        End Get
        Set
            If (Me._Cost.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Cost = value
                Me.SendPropertyChanged("Cost")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CostUnit", DbType:="VarChar(20)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property CostUnit() As String
        Get
            Return Me._CostUnit
        End Get
        Set
            If (String.Equals(Me._CostUnit, value) = false) Then
                Me.SendPropertyChanging
                Me._CostUnit = value
                Me.SendPropertyChanged("CostUnit")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="OtherBlend_OtherBlendNutrient", Storage:="_OtherBlendNutrients", ThisKey:="UserID,OtherBlendID", OtherKey:="UserID,OtherBlendID")>  _
    Public Property OtherBlendNutrients() As Global.System.Data.Linq.EntitySet(Of OtherBlendNutrient)
        Get
            Return Me._OtherBlendNutrients
        End Get
        Set
            Me._OtherBlendNutrients.Assign(value)
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="OtherBlend_RecommendationBlend", Storage:="_RecommendationBlends", ThisKey:="UserID,OtherBlendID", OtherKey:="UserID,OtherBlendID")>  _
    Public Property RecommendationBlends() As Global.System.Data.Linq.EntitySet(Of RecommendationBlend)
        Get
            Return Me._RecommendationBlends
        End Get
        Set
            Me._RecommendationBlends.Assign(value)
        End Set
    End Property
    
    Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub SendPropertyChanging()
        If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
                    = true) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
                    = true) Then
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
    
    Private Sub attach_OtherBlendNutrients(ByVal entity As OtherBlendNutrient)
        Me.SendPropertyChanging
        entity.OtherBlend = Me
    End Sub
    
    Private Sub detach_OtherBlendNutrients(ByVal entity As OtherBlendNutrient)
        Me.SendPropertyChanging
        entity.OtherBlend = Nothing
    End Sub
    
    Private Sub attach_RecommendationBlends(ByVal entity As RecommendationBlend)
        Me.SendPropertyChanging
        entity.OtherBlend = Me
    End Sub
    
    Private Sub detach_RecommendationBlends(ByVal entity As RecommendationBlend)
        Me.SendPropertyChanging
        entity.OtherBlend = Nothing
    End Sub
End Class
