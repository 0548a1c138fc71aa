<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.LabTest")>  _
Public Class LabTest
    Implements Global.System.ComponentModel.INotifyPropertyChanging, Global.System.ComponentModel.INotifyPropertyChanged

    Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    Private _CentralLabTestID As Integer

    Private _LabTestID As Integer

    Private _UserID As Integer

    Private _LabTestGroupID As Integer

    Private _PaddockSectionID As Global.System.Nullable(Of Integer)

    Private _Sequence As Integer

    Private _TestTypeID As Integer

    Private _ReportRef As String

    Private _SampleBagRef As String

    Private _SampleDate As Date

    Private _PlantingDate As Global.System.Nullable(Of Date)

    Private _CropID As Integer

    Private _CropOther As String

    Private _CropVariety As String

    Private _GrowthStageID As Integer

    Private _GrowthStageOther As String

    Private _UniqueRefLocal As System.Guid

    Private _DateCreated As Date

    Private _DateModified As Date

    Private _UpdateVer As Global.System.Data.Linq.Binary

    Private _ResultSourceID As Integer

    Private _Barcode As String

    Private _AnalysisDate As Global.System.Nullable(Of Date)

    Private _ReceivedDate As Global.System.Nullable(Of Date)

    Private _Lab_LatitudeGPS As String

    Private _Lab_LongitudeGPS As String

    Private _Lab_Altitude As String

    Private _Lab_GridReference As String

    Private _LatitudeGPS As Global.System.Nullable(Of Double)

    Private _LongitudeGPS As Global.System.Nullable(Of Double)

    Private _LabTestAnalytes As Global.System.Data.Linq.EntitySet(Of LabTestAnalyte)

    Private _LabTestCSBPs As Global.System.Data.Linq.EntitySet(Of LabTestCSBP)

    Private _LabTestCSBPPlants As Global.System.Data.Linq.EntitySet(Of LabTestCSBPPlant)

    Private _LabTestCSBPSoils As Global.System.Data.Linq.EntitySet(Of LabTestCSBPSoil)

    Private _RecommendationEvaluations As Global.System.Data.Linq.EntitySet(Of RecommendationEvaluation)

    Private _LabTestPreloggeds As Global.System.Data.Linq.EntitySet(Of LabTestPrelogged)

    Private _PaddockSection As Global.System.Data.Linq.EntityRef(Of PaddockSection)

    Private _LabTestGroup As Global.System.Data.Linq.EntityRef(Of LabTestGroup)

    Public Sub New()
        MyBase.New()
        Me._LabTestAnalytes = New Global.System.Data.Linq.EntitySet(Of LabTestAnalyte)(AddressOf Me.attach_LabTestAnalytes, AddressOf Me.detach_LabTestAnalytes)
        Me._LabTestCSBPs = New Global.System.Data.Linq.EntitySet(Of LabTestCSBP)(AddressOf Me.attach_LabTestCSBPs, AddressOf Me.detach_LabTestCSBPs)
        Me._LabTestCSBPPlants = New Global.System.Data.Linq.EntitySet(Of LabTestCSBPPlant)(AddressOf Me.attach_LabTestCSBPPlants, AddressOf Me.detach_LabTestCSBPPlants)
        Me._LabTestCSBPSoils = New Global.System.Data.Linq.EntitySet(Of LabTestCSBPSoil)(AddressOf Me.attach_LabTestCSBPSoils, AddressOf Me.detach_LabTestCSBPSoils)
        Me._RecommendationEvaluations = New Global.System.Data.Linq.EntitySet(Of RecommendationEvaluation)(AddressOf Me.attach_RecommendationEvaluations, AddressOf Me.detach_RecommendationEvaluations)
        Me._LabTestPreloggeds = New Global.System.Data.Linq.EntitySet(Of LabTestPrelogged)(AddressOf Me.attach_LabTestPreloggeds, AddressOf Me.detach_LabTestPreloggeds)
        Me._PaddockSection = CType(Nothing, Global.System.Data.Linq.EntityRef(Of PaddockSection))
        Me._LabTestGroup = CType(Nothing, Global.System.Data.Linq.EntityRef(Of LabTestGroup))
    End Sub

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralLabTestID", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property CentralLabTestID() As Integer
        Get
            Return Me._CentralLabTestID
        End Get
        Set(ByVal value As Integer)
            If ((Me._CentralLabTestID = value)  _
                        = False) Then
                Me.SendPropertyChanging
                Me._CentralLabTestID = value
                Me.SendPropertyChanged("CentralLabTestID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LabTestID", DbType:="Int NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property LabTestID() As Integer
        Get
            Return Me._LabTestID
        End Get
        Set(ByVal value As Integer)
            If ((Me._LabTestID = value)  _
                        = False) Then
                Me.SendPropertyChanging
                Me._LabTestID = value
                Me.SendPropertyChanged("LabTestID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="Int NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property UserID() As Integer
        Get
            Return Me._UserID
        End Get
        Set(ByVal value As Integer)
            If ((Me._UserID = value)  _
                        = False) Then
                If (Me._PaddockSection.HasLoadedOrAssignedValue OrElse Me._LabTestGroup.HasLoadedOrAssignedValue) Then
                    Throw New Global.System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LabTestGroupID", DbType:="Int NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property LabTestGroupID() As Integer
        Get
            Return Me._LabTestGroupID
        End Get
        Set(ByVal value As Integer)
            If ((Me._LabTestGroupID = value)  _
                        = False) Then
                If Me._LabTestGroup.HasLoadedOrAssignedValue Then
                    Throw New Global.System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._LabTestGroupID = value
                Me.SendPropertyChanged("LabTestGroupID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PaddockSectionID", DbType:="Int", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property PaddockSectionID() As Global.System.Nullable(Of Integer)
        Get
            Return Me._PaddockSectionID
        End Get
        Set(ByVal value As Global.System.Nullable(Of Integer))
            If (Me._PaddockSectionID.Equals(value) = False) Then
                If Me._PaddockSection.HasLoadedOrAssignedValue Then
                    Throw New Global.System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._PaddockSectionID = value
                Me.SendPropertyChanged("PaddockSectionID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Sequence", DbType:="Int NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Sequence() As Integer
        Get
            Return Me._Sequence
        End Get
        Set(ByVal value As Integer)
            If ((Me._Sequence = value)  _
                        = False) Then
                Me.SendPropertyChanging
                Me._Sequence = value
                Me.SendPropertyChanged("Sequence")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TestTypeID", DbType:="Int NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property TestTypeID() As Integer
        Get
            Return Me._TestTypeID
        End Get
        Set(ByVal value As Integer)
            If ((Me._TestTypeID = value)  _
                        = False) Then
                Me.SendPropertyChanging
                Me._TestTypeID = value
                Me.SendPropertyChanged("TestTypeID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ReportRef", DbType:="VarChar(20) NOT NULL", CanBeNull:=false, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property ReportRef() As String
        Get
            Return Me._ReportRef
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._ReportRef, value) = false) Then
                Me.SendPropertyChanging
                Me._ReportRef = value
                Me.SendPropertyChanged("ReportRef")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SampleBagRef", DbType:="VarChar(20) NOT NULL", CanBeNull:=false, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property SampleBagRef() As String
        Get
            Return Me._SampleBagRef
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._SampleBagRef, value) = false) Then
                Me.SendPropertyChanging
                Me._SampleBagRef = value
                Me.SendPropertyChanged("SampleBagRef")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SampleDate", DbType:="DateTime NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property SampleDate() As Date
        Get
            Return Me._SampleDate
        End Get
        Set(ByVal value As Date)
            If ((Me._SampleDate = value)  _
                        = False) Then
                Me.SendPropertyChanging
                Me._SampleDate = value
                Me.SendPropertyChanged("SampleDate")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PlantingDate", DbType:="DateTime", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property PlantingDate() As Global.System.Nullable(Of Date)
        Get
            Return Me._PlantingDate
        End Get
        Set(ByVal value As Global.System.Nullable(Of Date))
            If (Me._PlantingDate.Equals(value) = False) Then
                Me.SendPropertyChanging
                Me._PlantingDate = value
                Me.SendPropertyChanged("PlantingDate")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CropID", DbType:="Int NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property CropID() As Integer
        Get
            Return Me._CropID
        End Get
        Set(ByVal value As Integer)
            If ((Me._CropID = value)  _
                        = False) Then
                Me.SendPropertyChanging
                Me._CropID = value
                Me.SendPropertyChanged("CropID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CropOther", DbType:="VarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property CropOther() As String
        Get
            Return Me._CropOther
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._CropOther, value) = false) Then
                Me.SendPropertyChanging
                Me._CropOther = value
                Me.SendPropertyChanged("CropOther")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CropVariety", DbType:="VarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property CropVariety() As String
        Get
            Return Me._CropVariety
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._CropVariety, value) = false) Then
                Me.SendPropertyChanging
                Me._CropVariety = value
                Me.SendPropertyChanged("CropVariety")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GrowthStageID", DbType:="Int NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property GrowthStageID() As Integer
        Get
            Return Me._GrowthStageID
        End Get
        Set(ByVal value As Integer)
            If ((Me._GrowthStageID = value)  _
                        = False) Then
                Me.SendPropertyChanging
                Me._GrowthStageID = value
                Me.SendPropertyChanged("GrowthStageID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GrowthStageOther", DbType:="VarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property GrowthStageOther() As String
        Get
            Return Me._GrowthStageOther
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._GrowthStageOther, value) = false) Then
                Me.SendPropertyChanging
                Me._GrowthStageOther = value
                Me.SendPropertyChanged("GrowthStageOther")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UniqueRefLocal", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property UniqueRefLocal() As System.Guid
        Get
            Return Me._UniqueRefLocal
        End Get
        Set(ByVal value As System.Guid)
            If ((Me._UniqueRefLocal = value)  _
                        = False) Then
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
        Set(ByVal value As Date)
            If ((Me._DateCreated = value)  _
                        = False) Then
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
        Set(ByVal value As Date)
            If ((Me._DateModified = value)  _
                        = False) Then
                Me.SendPropertyChanging
                Me._DateModified = value
                Me.SendPropertyChanged("DateModified")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UpdateVer", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=false, IsDbGenerated:=true, IsVersion:=true, [UpdateCheck]:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property UpdateVer() As Global.System.Data.Linq.Binary
        Get
            Return Me._UpdateVer
        End Get
        Set(ByVal value As Global.System.Data.Linq.Binary)
            If (Object.Equals(Me._UpdateVer, value) = false) Then
                Me.SendPropertyChanging
                Me._UpdateVer = value
                Me.SendPropertyChanged("UpdateVer")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ResultSourceID", DbType:="Int NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property ResultSourceID() As Integer
        Get
            Return Me._ResultSourceID
        End Get
        Set(ByVal value As Integer)
            If ((Me._ResultSourceID = value)  _
                        = False) Then
                Me.SendPropertyChanging
                Me._ResultSourceID = value
                Me.SendPropertyChanged("ResultSourceID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Barcode", DbType:="VarChar(20) NOT NULL", CanBeNull:=false, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Barcode() As String
        Get
            Return Me._Barcode
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Barcode, value) = false) Then
                Me.SendPropertyChanging
                Me._Barcode = value
                Me.SendPropertyChanged("Barcode")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AnalysisDate", DbType:="DateTime", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property AnalysisDate() As Global.System.Nullable(Of Date)
        Get
            Return Me._AnalysisDate
        End Get
        Set(ByVal value As Global.System.Nullable(Of Date))
            If (Me._AnalysisDate.Equals(value) = False) Then
                Me.SendPropertyChanging
                Me._AnalysisDate = value
                Me.SendPropertyChanged("AnalysisDate")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ReceivedDate", DbType:="DateTime", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property ReceivedDate() As Global.System.Nullable(Of Date)
        Get
            Return Me._ReceivedDate
        End Get
        Set(ByVal value As Global.System.Nullable(Of Date))
            If (Me._ReceivedDate.Equals(value) = False) Then
                Me.SendPropertyChanging
                Me._ReceivedDate = value
                Me.SendPropertyChanged("ReceivedDate")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Lab_LatitudeGPS", DbType:="VarChar(20)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Lab_LatitudeGPS() As String
        Get
            Return Me._Lab_LatitudeGPS
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Lab_LatitudeGPS, value) = false) Then
                Me.SendPropertyChanging
                Me._Lab_LatitudeGPS = value
                Me.SendPropertyChanged("Lab_LatitudeGPS")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Lab_LongitudeGPS", DbType:="VarChar(20)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Lab_LongitudeGPS() As String
        Get
            Return Me._Lab_LongitudeGPS
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Lab_LongitudeGPS, value) = false) Then
                Me.SendPropertyChanging
                Me._Lab_LongitudeGPS = value
                Me.SendPropertyChanged("Lab_LongitudeGPS")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Lab_Altitude", DbType:="VarChar(20)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Lab_Altitude() As String
        Get
            Return Me._Lab_Altitude
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Lab_Altitude, value) = false) Then
                Me.SendPropertyChanging
                Me._Lab_Altitude = value
                Me.SendPropertyChanged("Lab_Altitude")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Lab_GridReference", DbType:="VarChar(20)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Lab_GridReference() As String
        Get
            Return Me._Lab_GridReference
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Lab_GridReference, value) = false) Then
                Me.SendPropertyChanging
                Me._Lab_GridReference = value
                Me.SendPropertyChanged("Lab_GridReference")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LatitudeGPS", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property LatitudeGPS() As Global.System.Nullable(Of Double)
        Get
            Return Me._LatitudeGPS
        End Get
        Set(ByVal value As Global.System.Nullable(Of Double))
            If (Me._LatitudeGPS.Equals(value) = False) Then
                Me.SendPropertyChanging
                Me._LatitudeGPS = value
                Me.SendPropertyChanged("LatitudeGPS")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LongitudeGPS", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property LongitudeGPS() As Global.System.Nullable(Of Double)
        Get
            Return Me._LongitudeGPS
        End Get
        Set(ByVal value As Global.System.Nullable(Of Double))
            If (Me._LongitudeGPS.Equals(value) = False) Then
                Me.SendPropertyChanging
                Me._LongitudeGPS = value
                Me.SendPropertyChanged("LongitudeGPS")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="LabTest_LabTestAnalyte", Storage:="_LabTestAnalytes", ThisKey:="UserID,LabTestID", OtherKey:="UserID,LabTestID")>  _
    Public Property LabTestAnalytes() As Global.System.Data.Linq.EntitySet(Of LabTestAnalyte)
        Get
            Return Me._LabTestAnalytes
        End Get
        Set(ByVal value As Global.System.Data.Linq.EntitySet(Of LabTestAnalyte))
            Me._LabTestAnalytes.Assign(value)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="LabTest_LabTestCSBP", Storage:="_LabTestCSBPs", ThisKey:="LabTestID,UserID", OtherKey:="LabTestID,UserID")>  _
    Public Property LabTestCSBPs() As Global.System.Data.Linq.EntitySet(Of LabTestCSBP)
        Get
            Return Me._LabTestCSBPs
        End Get
        Set(ByVal value As Global.System.Data.Linq.EntitySet(Of LabTestCSBP))
            Me._LabTestCSBPs.Assign(value)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="LabTest_LabTestCSBPPlant", Storage:="_LabTestCSBPPlants", ThisKey:="LabTestID,UserID", OtherKey:="LabTestID,UserID")>  _
    Public Property LabTestCSBPPlants() As Global.System.Data.Linq.EntitySet(Of LabTestCSBPPlant)
        Get
            Return Me._LabTestCSBPPlants
        End Get
        Set(ByVal value As Global.System.Data.Linq.EntitySet(Of LabTestCSBPPlant))
            Me._LabTestCSBPPlants.Assign(value)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="LabTest_LabTestCSBPSoil", Storage:="_LabTestCSBPSoils", ThisKey:="UserID,LabTestID", OtherKey:="UserID,LabTestID")>  _
    Public Property LabTestCSBPSoils() As Global.System.Data.Linq.EntitySet(Of LabTestCSBPSoil)
        Get
            Return Me._LabTestCSBPSoils
        End Get
        Set(ByVal value As Global.System.Data.Linq.EntitySet(Of LabTestCSBPSoil))
            Me._LabTestCSBPSoils.Assign(value)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="LabTest_RecommendationEvaluation", Storage:="_RecommendationEvaluations", ThisKey:="UserID,LabTestID", OtherKey:="UserID,LabTestID")>  _
    Public Property RecommendationEvaluations() As Global.System.Data.Linq.EntitySet(Of RecommendationEvaluation)
        Get
            Return Me._RecommendationEvaluations
        End Get
        Set(ByVal value As Global.System.Data.Linq.EntitySet(Of RecommendationEvaluation))
            Me._RecommendationEvaluations.Assign(value)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="LabTest_LabTestPrelogged", Storage:="_LabTestPreloggeds", ThisKey:="UserID,Barcode", OtherKey:="UserID,Barcode")>  _
    Public Property LabTestPreloggeds() As Global.System.Data.Linq.EntitySet(Of LabTestPrelogged)
        Get
            Return Me._LabTestPreloggeds
        End Get
        Set(ByVal value As Global.System.Data.Linq.EntitySet(Of LabTestPrelogged))
            Me._LabTestPreloggeds.Assign(value)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="PaddockSection_LabTest", Storage:="_PaddockSection", ThisKey:="UserID,PaddockSectionID", OtherKey:="UserID,PaddockSectionID", IsForeignKey:=true)>  _
    Public Property PaddockSection() As PaddockSection
        Get
            Return Me._PaddockSection.Entity
        End Get
        Set(ByVal value As PaddockSection)
            Dim previousValue As PaddockSection = Me._PaddockSection.Entity
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._PaddockSection.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    Me._PaddockSection.Entity = Nothing
                    previousValue.LabTests.Remove(Me)
                End If
                Me._PaddockSection.Entity = value
                If (Not (value) Is Nothing) Then
                    value.LabTests.Add(Me)
                    Me._UserID = value.UserID
                    Me._PaddockSectionID = value.PaddockSectionID
                Else
                    Me._UserID = Nothing
                    Me._PaddockSectionID = Nothing
                End If
                Me.SendPropertyChanged("PaddockSection")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="LabTestGroup_LabTest", Storage:="_LabTestGroup", ThisKey:="LabTestGroupID,UserID", OtherKey:="LabTestGroupID,UserID", IsForeignKey:=true)>  _
    Public Property LabTestGroup() As LabTestGroup
        Get
            Return Me._LabTestGroup.Entity
        End Get
        Set(ByVal value As LabTestGroup)
            Dim previousValue As LabTestGroup = Me._LabTestGroup.Entity
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._LabTestGroup.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    Me._LabTestGroup.Entity = Nothing
                    previousValue.LabTests.Remove(Me)
                End If
                Me._LabTestGroup.Entity = value
                If (Not (value) Is Nothing) Then
                    value.LabTests.Add(Me)
                    Me._LabTestGroupID = value.LabTestGroupID
                    Me._UserID = value.UserID
                Else
                    Me._LabTestGroupID = Nothing
                    Me._UserID = Nothing
                End If
                Me.SendPropertyChanged("LabTestGroup")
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

    Private Sub attach_LabTestAnalytes(ByVal entity As LabTestAnalyte)
        Me.SendPropertyChanging
        entity.LabTest = Me
    End Sub

    Private Sub detach_LabTestAnalytes(ByVal entity As LabTestAnalyte)
        Me.SendPropertyChanging
        entity.LabTest = Nothing
    End Sub

    Private Sub attach_LabTestCSBPs(ByVal entity As LabTestCSBP)
        Me.SendPropertyChanging
        entity.LabTest = Me
    End Sub

    Private Sub detach_LabTestCSBPs(ByVal entity As LabTestCSBP)
        Me.SendPropertyChanging
        entity.LabTest = Nothing
    End Sub

    Private Sub attach_LabTestCSBPPlants(ByVal entity As LabTestCSBPPlant)
        Me.SendPropertyChanging
        entity.LabTest = Me
    End Sub

    Private Sub detach_LabTestCSBPPlants(ByVal entity As LabTestCSBPPlant)
        Me.SendPropertyChanging
        entity.LabTest = Nothing
    End Sub

    Private Sub attach_LabTestCSBPSoils(ByVal entity As LabTestCSBPSoil)
        Me.SendPropertyChanging
        entity.LabTest = Me
    End Sub

    Private Sub detach_LabTestCSBPSoils(ByVal entity As LabTestCSBPSoil)
        Me.SendPropertyChanging
        entity.LabTest = Nothing
    End Sub

    Private Sub attach_RecommendationEvaluations(ByVal entity As RecommendationEvaluation)
        Me.SendPropertyChanging
        entity.LabTest = Me
    End Sub

    Private Sub detach_RecommendationEvaluations(ByVal entity As RecommendationEvaluation)
        Me.SendPropertyChanging
        entity.LabTest = Nothing
    End Sub

    Private Sub attach_LabTestPreloggeds(ByVal entity As LabTestPrelogged)
        Me.SendPropertyChanging
        entity.LabTest = Me
    End Sub

    Private Sub detach_LabTestPreloggeds(ByVal entity As LabTestPrelogged)
        Me.SendPropertyChanging
        entity.LabTest = Nothing
    End Sub

End Class
