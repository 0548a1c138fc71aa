''' <summary>
''' Gives typed LINQ to SQL access to the database mapped under the name Aggregation. Constructors
''' bind each context to a connection and a mapping source, the read-only properties hand out one
''' queryable table per mapped class, and the functions at the end forward calls to database
''' procedures and functions. All mapping is found by reflecting on attributes, so the Function and
''' Parameter attributes here and those on the entity classes together decide the SQL that is sent.
''' Queries over the tables run only when enumerated, and tracked changes reach the database only
''' through SubmitChanges on the same context instance.
''' </summary>
<System.Data.Linq.Mapping.Database(Name:="Aggregation")>
Public Class AggregationDataContext
    Inherits System.Data.Linq.DataContext

    ''' <summary>
    ''' One AttributeMappingSource is shared by every instance built through the first three
    ''' constructors, so the mapping model read from the attributes is built once and reused rather
    ''' than rebuilt per context. The two constructors that take a mappingSource argument do not use
    ''' it, because their parameter shadows this field.
    ''' </summary>
    Private Shared mappingSource As System.Data.Linq.Mapping.MappingSource = New System.Data.Linq.Mapping.AttributeMappingSource()

    ''' <summary>
    ''' Takes its connection string from the application setting AggregationConnectionString7, so
    ''' every context created this way targets whatever that setting holds. The connection itself is
    ''' opened by the base class only when a query or submit first needs it.
    ''' </summary>
    Public Sub New()
        MyBase.New(My.MySettings.Default.AggregationConnectionString7, mappingSource)
    End Sub

    ''' <summary>
    ''' The string goes straight to the base class, which accepts a connection string, server name
    ''' or file path, and is paired with the shared mapping source.
    ''' </summary>
    Public Sub New(ByVal connection As String)
        MyBase.New(connection, mappingSource)
    End Sub

    ''' <summary>
    ''' The context works on the connection object the caller passes in rather than creating its own
    ''' from a string.
    ''' </summary>
    Public Sub New(ByVal connection As System.Data.IDbConnection)
        MyBase.New(connection, mappingSource)
    End Sub

    ''' <summary>
    ''' Lets the caller supply another mapping source, for example an XmlMappingSource. The
    ''' parameter shadows the shared field, so the shared instance plays no part here.
    ''' </summary>
    Public Sub New(ByVal connection As String, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
        MyBase.New(connection, mappingSource)
    End Sub

    ''' <summary>
    ''' Same as the previous overload, but for an existing connection object with a caller-chosen
    ''' mapping source.
    ''' </summary>
    Public Sub New(ByVal connection As System.Data.IDbConnection, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
        MyBase.New(connection, mappingSource)
    End Sub

    ''' <summary>
    ''' Each table property returns this context's Table(Of T) for one mapped class. Queries written
    ''' against it are translated to SQL and run only when enumerated. Inserts or deletes queued on
    ''' it reach the database only through this context's SubmitChanges.
    ''' </summary>
    Public ReadOnly Property Advisers() As System.Data.Linq.Table(Of Adviser)
        Get
            Return Me.GetTable(Of Adviser)()
        End Get
    End Property

    Public ReadOnly Property UserDataUploadHistories() As System.Data.Linq.Table(Of UserDataUploadHistory)
        Get
            ' As with every property here, reading it throws if UserDataUploadHistory lacks table
            ' mapping attributes. The failure appears at first use of the property, not when the
            ' context is constructed.
            Return Me.GetTable(Of UserDataUploadHistory)()
        End Get
    End Property

    Public ReadOnly Property AdviserApplicationComments() As System.Data.Linq.Table(Of AdviserApplicationComment)
        Get
            Return Me.GetTable(Of AdviserApplicationComment)()
        End Get
    End Property

    Public ReadOnly Property AdviserComments() As System.Data.Linq.Table(Of AdviserComment)
        Get
            Return Me.GetTable(Of AdviserComment)()
        End Get
    End Property

    Public ReadOnly Property AdviserEvaluations() As System.Data.Linq.Table(Of AdviserEvaluation)
        Get
            Return Me.GetTable(Of AdviserEvaluation)()
        End Get
    End Property

    Public ReadOnly Property AdviserEvaluationModelParameters() As System.Data.Linq.Table(Of AdviserEvaluationModelParameter)
        Get
            Return Me.GetTable(Of AdviserEvaluationModelParameter)()
        End Get
    End Property

    Public ReadOnly Property AdviserFPD_Blends() As System.Data.Linq.Table(Of AdviserFPD_Blend)
        Get
            Return Me.GetTable(Of AdviserFPD_Blend)()
        End Get
    End Property

    Public ReadOnly Property AdviserRecommendations() As System.Data.Linq.Table(Of AdviserRecommendation)
        Get
            Return Me.GetTable(Of AdviserRecommendation)()
        End Get
    End Property

    Public ReadOnly Property AdviserTimingComments() As System.Data.Linq.Table(Of AdviserTimingComment)
        Get
            Return Me.GetTable(Of AdviserTimingComment)()
        End Get
    End Property

    Public ReadOnly Property Contacts() As System.Data.Linq.Table(Of Contact)
        Get
            Return Me.GetTable(Of Contact)()
        End Get
    End Property

    Public ReadOnly Property DBVersions() As System.Data.Linq.Table(Of DBVersion)
        Get
            Return Me.GetTable(Of DBVersion)()
        End Get
    End Property

    Public ReadOnly Property Farms() As System.Data.Linq.Table(Of Farm)
        Get
            Return Me.GetTable(Of Farm)()
        End Get
    End Property

    Public ReadOnly Property GrowingSeasonComments() As System.Data.Linq.Table(Of GrowingSeasonComment)
        Get
            Return Me.GetTable(Of GrowingSeasonComment)()
        End Get
    End Property

    Public ReadOnly Property LabTests() As System.Data.Linq.Table(Of LabTest)
        Get
            Return Me.GetTable(Of LabTest)()
        End Get
    End Property

    Public ReadOnly Property LabTestAnalytes() As System.Data.Linq.Table(Of LabTestAnalyte)
        Get
            Return Me.GetTable(Of LabTestAnalyte)()
        End Get
    End Property

    Public ReadOnly Property LabTestCSBPs() As System.Data.Linq.Table(Of LabTestCSBP)
        Get
            Return Me.GetTable(Of LabTestCSBP)()
        End Get
    End Property

    Public ReadOnly Property LabTestCSBPPlants() As System.Data.Linq.Table(Of LabTestCSBPPlant)
        Get
            Return Me.GetTable(Of LabTestCSBPPlant)()
        End Get
    End Property

    Public ReadOnly Property LabTestCSBPSoils() As System.Data.Linq.Table(Of LabTestCSBPSoil)
        Get
            Return Me.GetTable(Of LabTestCSBPSoil)()
        End Get
    End Property

    Public ReadOnly Property LabTestPreloggedPaddocks() As System.Data.Linq.Table(Of LabTestPreloggedPaddock)
        Get
            Return Me.GetTable(Of LabTestPreloggedPaddock)()
        End Get
    End Property

    Public ReadOnly Property ManagementZones() As System.Data.Linq.Table(Of ManagementZone)
        Get
            Return Me.GetTable(Of ManagementZone)()
        End Get
    End Property

    Public ReadOnly Property Organisations() As System.Data.Linq.Table(Of Organisation)
        Get
            Return Me.GetTable(Of Organisation)()
        End Get
    End Property

    Public ReadOnly Property OrganisationReferences() As System.Data.Linq.Table(Of OrganisationReference)
        Get
            Return Me.GetTable(Of OrganisationReference)()
        End Get
    End Property

    Public ReadOnly Property OtherBlends() As System.Data.Linq.Table(Of OtherBlend)
        Get
            Return Me.GetTable(Of OtherBlend)()
        End Get
    End Property

    Public ReadOnly Property OtherBlendNutrients() As System.Data.Linq.Table(Of OtherBlendNutrient)
        Get
            Return Me.GetTable(Of OtherBlendNutrient)()
        End Get
    End Property

    ''' <summary>
    ''' Rows loaded through any property of one context share that context's identity cache. The
    ''' same primary key read twice yields the same object and keeps any unsaved edits made to it.
    ''' </summary>
    Public ReadOnly Property Paddocks() As System.Data.Linq.Table(Of Paddock)
        Get
            Return Me.GetTable(Of Paddock)()
        End Get
    End Property

    Public ReadOnly Property PaddockPlans() As System.Data.Linq.Table(Of PaddockPlan)
        Get
            Return Me.GetTable(Of PaddockPlan)()
        End Get
    End Property

    Public ReadOnly Property PaddockSections() As System.Data.Linq.Table(Of PaddockSection)
        Get
            Return Me.GetTable(Of PaddockSection)()
        End Get
    End Property

    Public ReadOnly Property Recommendations() As System.Data.Linq.Table(Of Recommendation)
        Get
            Return Me.GetTable(Of Recommendation)()
        End Get
    End Property

    Public ReadOnly Property RecommendationBlends() As System.Data.Linq.Table(Of RecommendationBlend)
        Get
            Return Me.GetTable(Of RecommendationBlend)()
        End Get
    End Property

    Public ReadOnly Property RecommendationBlendActuals() As System.Data.Linq.Table(Of RecommendationBlendActual)
        Get
            Return Me.GetTable(Of RecommendationBlendActual)()
        End Get
    End Property

    Public ReadOnly Property RecommendationBlendActualRates() As System.Data.Linq.Table(Of RecommendationBlendActualRate)
        Get
            Return Me.GetTable(Of RecommendationBlendActualRate)()
        End Get
    End Property

    Public ReadOnly Property RecommendationBlendRates() As System.Data.Linq.Table(Of RecommendationBlendRate)
        Get
            Return Me.GetTable(Of RecommendationBlendRate)()
        End Get
    End Property

    Public ReadOnly Property RecommendationCSBPs() As System.Data.Linq.Table(Of RecommendationCSBP)
        Get
            Return Me.GetTable(Of RecommendationCSBP)()
        End Get
    End Property

    Public ReadOnly Property RecommendationEvaluations() As System.Data.Linq.Table(Of RecommendationEvaluation)
        Get
            Return Me.GetTable(Of RecommendationEvaluation)()
        End Get
    End Property

    Public ReadOnly Property RecommendationEvaluationAnalytes() As System.Data.Linq.Table(Of RecommendationEvaluationAnalyte)
        Get
            Return Me.GetTable(Of RecommendationEvaluationAnalyte)()
        End Get
    End Property

    Public ReadOnly Property RecommendationEvaluationCSBPBNSSoils() As System.Data.Linq.Table(Of RecommendationEvaluationCSBPBNSSoil)
        Get
            Return Me.GetTable(Of RecommendationEvaluationCSBPBNSSoil)()
        End Get
    End Property

    Public ReadOnly Property RecommendationEvaluationCSBPLimes() As System.Data.Linq.Table(Of RecommendationEvaluationCSBPLime)
        Get
            Return Me.GetTable(Of RecommendationEvaluationCSBPLime)()
        End Get
    End Property

    Public ReadOnly Property RecommendationEvaluationRyegrassNSLinks() As System.Data.Linq.Table(Of RecommendationEvaluationRyegrassNSLink)
        Get
            Return Me.GetTable(Of RecommendationEvaluationRyegrassNSLink)()
        End Get
    End Property

    Public ReadOnly Property RecommendationGroups() As System.Data.Linq.Table(Of RecommendationGroup)
        Get
            Return Me.GetTable(Of RecommendationGroup)()
        End Get
    End Property

    Public ReadOnly Property RecommendationLanviNoPaddocks() As System.Data.Linq.Table(Of RecommendationLanviNoPaddock)
        Get
            Return Me.GetTable(Of RecommendationLanviNoPaddock)()
        End Get
    End Property

    Public ReadOnly Property SeasonYears() As System.Data.Linq.Table(Of SeasonYear)
        Get
            Return Me.GetTable(Of SeasonYear)()
        End Get
    End Property

    Public ReadOnly Property TimingComments() As System.Data.Linq.Table(Of TimingComment)
        Get
            Return Me.GetTable(Of TimingComment)()
        End Get
    End Property

    Public ReadOnly Property BPAM_TablePrimaryColumns() As System.Data.Linq.Table(Of BPAM_TablePrimaryColumn)
        Get
            Return Me.GetTable(Of BPAM_TablePrimaryColumn)()
        End Get
    End Property

    ''' <summary>
    ''' Types whose names start with vw_ are read through GetTable exactly like the others. Whether
    ''' SubmitChanges can write to them depends on their own mapping attributes and on the database
    ''' object; this class checks neither.
    ''' </summary>
    Public ReadOnly Property vw_LabTests() As System.Data.Linq.Table(Of vw_LabTest)
        Get
            Return Me.GetTable(Of vw_LabTest)()
        End Get
    End Property

    Public ReadOnly Property vw_SampleTypes() As System.Data.Linq.Table(Of vw_SampleType)
        Get
            Return Me.GetTable(Of vw_SampleType)()
        End Get
    End Property

    Public ReadOnly Property vw_TestType_Prices() As System.Data.Linq.Table(Of vw_TestType_Price)
        Get
            Return Me.GetTable(Of vw_TestType_Price)()
        End Get
    End Property

    Public ReadOnly Property vw_TestTypes() As System.Data.Linq.Table(Of vw_TestType)
        Get
            Return Me.GetTable(Of vw_TestType)()
        End Get
    End Property

    Public ReadOnly Property vw_Users() As System.Data.Linq.Table(Of vw_User)
        Get
            Return Me.GetTable(Of vw_User)()
        End Get
    End Property

    Public ReadOnly Property vw_LabTest_Summary_Years() As System.Data.Linq.Table(Of vw_LabTest_Summary_Year)
        Get
            Return Me.GetTable(Of vw_LabTest_Summary_Year)()
        End Get
    End Property

    Public ReadOnly Property Reports() As System.Data.Linq.Table(Of Reports)
        Get
            Return Me.GetTable(Of Reports)()
        End Get
    End Property

    Public ReadOnly Property ReportRestrictions() As System.Data.Linq.Table(Of ReportRestriction)
        Get
            Return Me.GetTable(Of ReportRestriction)()
        End Get
    End Property

    Public ReadOnly Property TablePrimaryColumns() As System.Data.Linq.Table(Of TablePrimaryColumn)
        Get
            Return Me.GetTable(Of TablePrimaryColumn)()
        End Get
    End Property

    Public ReadOnly Property vw_cumfreq2s() As System.Data.Linq.Table(Of vw_cumfreq2)
        Get
            Return Me.GetTable(Of vw_cumfreq2)()
        End Get
    End Property

    Public ReadOnly Property vw_Analytes() As System.Data.Linq.Table(Of vw_Analyte)
        Get
            Return Me.GetTable(Of vw_Analyte)()
        End Get
    End Property

    Public ReadOnly Property ReportParameters() As System.Data.Linq.Table(Of ReportParameter)
        Get
            Return Me.GetTable(Of ReportParameter)()
        End Get
    End Property

    Public ReadOnly Property BPAM_ids() As System.Data.Linq.Table(Of BPAM_id)
        Get
            Return Me.GetTable(Of BPAM_id)()
        End Get
    End Property

    Public ReadOnly Property BPAM_Farms() As System.Data.Linq.Table(Of BPAM_Farm)
        Get
            Return Me.GetTable(Of BPAM_Farm)()
        End Get
    End Property

    Public ReadOnly Property BPAM_DeletedClientFiles() As System.Data.Linq.Table(Of BPAM_DeletedClientFile)
        Get
            Return Me.GetTable(Of BPAM_DeletedClientFile)()
        End Get
    End Property

    Public ReadOnly Property BPAM_TablePrimaryColumn_SRDTs() As System.Data.Linq.Table(Of BPAM_TablePrimaryColumn_SRDT)
        Get
            Return Me.GetTable(Of BPAM_TablePrimaryColumn_SRDT)()
        End Get
    End Property

    Public ReadOnly Property BPAM_Reg_Recommendations() As System.Data.Linq.Table(Of BPAM_Reg_Recommendation)
        Get
            Return Me.GetTable(Of BPAM_Reg_Recommendation)()
        End Get
    End Property

    Public ReadOnly Property BPAM_ClientFileOwners() As System.Data.Linq.Table(Of BPAM_ClientFileOwner)
        Get
            Return Me.GetTable(Of BPAM_ClientFileOwner)()
        End Get
    End Property

    Public ReadOnly Property BPAM_ClientFileChangeOwners() As System.Data.Linq.Table(Of BPAM_ClientFileChangeOwner)
        Get
            Return Me.GetTable(Of BPAM_ClientFileChangeOwner)()
        End Get
    End Property

    Public ReadOnly Property BPAM_ClientFileShare_DTLs() As System.Data.Linq.Table(Of BPAM_ClientFileShare_DTL)
        Get
            Return Me.GetTable(Of BPAM_ClientFileShare_DTL)()
        End Get
    End Property

    Public ReadOnly Property BPAM_ClientFileShare_HDRs() As System.Data.Linq.Table(Of BPAM_ClientFileShare_HDR)
        Get
            Return Me.GetTable(Of BPAM_ClientFileShare_HDR)()
        End Get
    End Property

    Public ReadOnly Property BPAM_DiaryMedias() As System.Data.Linq.Table(Of BPAM_DiaryMedia)
        Get
            Return Me.GetTable(Of BPAM_DiaryMedia)()
        End Get
    End Property

    Public ReadOnly Property BPAM_CropPrice_Managers() As System.Data.Linq.Table(Of BPAM_CropPrice_Manager)
        Get
            Return Me.GetTable(Of BPAM_CropPrice_Manager)()
        End Get
    End Property

    Public ReadOnly Property BPAM_CropPrices() As System.Data.Linq.Table(Of BPAM_CropPrice)
        Get
            Return Me.GetTable(Of BPAM_CropPrice)()
        End Get
    End Property

    Public ReadOnly Property BPAM_CropPrice_Masters() As System.Data.Linq.Table(Of BPAM_CropPrice_Master)
        Get
            Return Me.GetTable(Of BPAM_CropPrice_Master)()
        End Get
    End Property

    Public ReadOnly Property BPAM_CropPrice_Details() As System.Data.Linq.Table(Of BPAM_CropPrice_Detail)
        Get
            Return Me.GetTable(Of BPAM_CropPrice_Detail)()
        End Get
    End Property

    Public ReadOnly Property LabTestPreloggeds() As System.Data.Linq.Table(Of LabTestPrelogged)
        Get
            Return Me.GetTable(Of LabTestPrelogged)()
        End Get
    End Property

    Public ReadOnly Property AdviserLocations() As System.Data.Linq.Table(Of AdviserLocation)
        Get
            Return Me.GetTable(Of AdviserLocation)()
        End Get
    End Property

    Public ReadOnly Property LabTestGPs() As System.Data.Linq.Table(Of LabTestGP)
        Get
            Return Me.GetTable(Of LabTestGP)()
        End Get
    End Property

    Public ReadOnly Property RecommendationWBAcreGrains() As System.Data.Linq.Table(Of RecommendationWBAcreGrain)
        Get
            Return Me.GetTable(Of RecommendationWBAcreGrain)()
        End Get
    End Property

    Public ReadOnly Property RecommendationWBAcrePastures() As System.Data.Linq.Table(Of RecommendationWBAcrePasture)
        Get
            Return Me.GetTable(Of RecommendationWBAcrePasture)()
        End Get
    End Property

    ''' <summary>
    ''' Adding a mapped class needs only another property of this shape, because GetTable resolves
    ''' the mapping from the type's own attributes at first use.
    ''' </summary>
    Public ReadOnly Property Cot_DayDegrees() As System.Data.Linq.Table(Of Cot_DayDegree)
        Get
            Return Me.GetTable(Of Cot_DayDegree)()
        End Get
    End Property

    Public ReadOnly Property EvaluationModelParameters() As System.Data.Linq.Table(Of EvaluationModelParameter)
        Get
            Return Me.GetTable(Of EvaluationModelParameter)()
        End Get
    End Property

    Public ReadOnly Property FPD_Blends() As System.Data.Linq.Table(Of FPD_Blend)
        Get
            Return Me.GetTable(Of FPD_Blend)()
        End Get
    End Property

    Public ReadOnly Property LabTestGroups() As System.Data.Linq.Table(Of LabTestGroup)
        Get
            Return Me.GetTable(Of LabTestGroup)()
        End Get
    End Property

    Public ReadOnly Property RecommendationLanviNos() As System.Data.Linq.Table(Of RecommendationLanviNo)
        Get
            Return Me.GetTable(Of RecommendationLanviNo)()
        End Get
    End Property

    Public ReadOnly Property BPAM_ChemMixes() As System.Data.Linq.Table(Of BPAM_ChemMix)
        Get
            Return Me.GetTable(Of BPAM_ChemMix)()
        End Get
    End Property

    Public ReadOnly Property BPAM_FarmMaps() As System.Data.Linq.Table(Of BPAM_FarmMap)
        Get
            Return Me.GetTable(Of BPAM_FarmMap)()
        End Get
    End Property

    Public ReadOnly Property BPAM_Fertilisers() As System.Data.Linq.Table(Of BPAM_Fertiliser)
        Get
            Return Me.GetTable(Of BPAM_Fertiliser)()
        End Get
    End Property

    Public ReadOnly Property BPAM_PadMaps() As System.Data.Linq.Table(Of BPAM_PadMap)
        Get
            Return Me.GetTable(Of BPAM_PadMap)()
        End Get
    End Property

    Public ReadOnly Property BPAM_pUsages() As System.Data.Linq.Table(Of BPAM_pUsage)
        Get
            Return Me.GetTable(Of BPAM_pUsage)()
        End Get
    End Property

    Public ReadOnly Property BPAM_RecTemplates() As System.Data.Linq.Table(Of BPAM_RecTemplate)
        Get
            Return Me.GetTable(Of BPAM_RecTemplate)()
        End Get
    End Property

    Public ReadOnly Property BPAM_RepExtensionFiles() As System.Data.Linq.Table(Of BPAM_RepExtensionFile)
        Get
            Return Me.GetTable(Of BPAM_RepExtensionFile)()
        End Get
    End Property

    Public ReadOnly Property BPAM_PadMasters() As System.Data.Linq.Table(Of BPAM_PadMaster)
        Get
            Return Me.GetTable(Of BPAM_PadMaster)()
        End Get
    End Property

    Public ReadOnly Property BPAM_LabTests() As System.Data.Linq.Table(Of BPAM_LabTest)
        Get
            Return Me.GetTable(Of BPAM_LabTest)()
        End Get
    End Property

    Public ReadOnly Property BPAM_LabTestAnalytes() As System.Data.Linq.Table(Of BPAM_LabTestAnalyte)
        Get
            Return Me.GetTable(Of BPAM_LabTestAnalyte)()
        End Get
    End Property

    ''' <summary>
    ''' The Integer result is the procedure's RETURN value, not rows or a row count. CInt turns a
    ''' missing value (Nothing) into 0, so a returned 0 cannot be told apart from no value.
    ''' Parameter names are set explicitly, so the SQL parameter names come from these strings
    ''' rather than from the Visual Basic names.
    ''' </summary>
    <System.Data.Linq.Mapping.Function(Name:="dbo.SP_BPAM_ChangeOwner")>
    Public Function SP_BPAM_ChangeOwner(<System.Data.Linq.Mapping.Parameter(Name:="ClientFileName", DbType:="VarChar(200)")> ByVal clientFileName As String, <System.Data.Linq.Mapping.Parameter(Name:="ClientFileGUID", DbType:="VarChar(100)")> ByVal clientFileGUID As String, <System.Data.Linq.Mapping.Parameter(Name:="NewUserID", DbType:="VarChar(20)")> ByVal newUserID As String) As Integer
        ' ExecuteMethodCall reflects on the MethodInfo passed in to find its Function and
        ' Parameter attributes, and matches the arguments to them by position. The argument list
        ' must therefore keep the order and count of the declared parameters. This call must also
        ' stay inside the attributed method: a shared helper's MethodInfo would carry no mapping.
        Return CInt(Me.ExecuteMethodCall(Me, DirectCast(System.Reflection.MethodBase.GetCurrentMethod, System.Reflection.MethodInfo), clientFileName, clientFileGUID, newUserID).ReturnValue)
    End Function

    ''' <summary>
    ''' These parameters carry no Name, so each is sent under its Visual Basic parameter name
    ''' (dateFrom, dateTo, userIDs, user, organisationRegionID). Renaming one here renames the SQL
    ''' parameter and can stop it matching the procedure. Nothing in any nullable argument is sent
    ''' as SQL NULL.
    ''' </summary>
    <System.Data.Linq.Mapping.Function(Name:="dbo.SP_RPT_ZalsaBex_ProdForSplitPadAct")>
    Public Function SP_RPT_ZalsaBex_ProdForSplitPadAct(<System.Data.Linq.Mapping.Parameter(DbType:="DateTime")> ByVal dateFrom As System.Nullable(Of Date), <System.Data.Linq.Mapping.Parameter(DbType:="DateTime")> ByVal dateTo As System.Nullable(Of Date), <System.Data.Linq.Mapping.Parameter(DbType:="VarChar(500)")> ByVal userIDs As String, <System.Data.Linq.Mapping.Parameter(DbType:="Int")> ByVal user As System.Nullable(Of Integer), <System.Data.Linq.Mapping.Parameter(DbType:="Int")> ByVal organisationRegionID As System.Nullable(Of Integer)) As System.Data.Linq.ISingleResult(Of SP_RPT_ZalsaBex_ProdForSplitPadActResult)
        ' The returned ISingleResult can be enumerated only once. A caller that needs the rows
        ' twice must copy them first, for example with ToList. Its ReturnValue holds the
        ' procedure's return code.
        Return CType(Me.ExecuteMethodCall(Me, DirectCast(System.Reflection.MethodBase.GetCurrentMethod, System.Reflection.MethodInfo), dateFrom, dateTo, userIDs, user, organisationRegionID).ReturnValue, System.Data.Linq.ISingleResult(Of SP_RPT_ZalsaBex_ProdForSplitPadActResult))
    End Function

    ''' <summary>
    ''' Both arguments are nullable integers, so a caller with no value passes Nothing and the
    ''' procedure receives NULL. The result is the RETURN value converted by CInt, with a missing
    ''' value read as 0.
    ''' </summary>
    <System.Data.Linq.Mapping.Function(Name:="dbo.CropPrice_UpdateList")>
    Public Function CropPrice_UpdateList(<System.Data.Linq.Mapping.Parameter(DbType:="Int")> ByVal pTNID As System.Nullable(Of Integer), <System.Data.Linq.Mapping.Parameter(DbType:="Int")> ByVal pUserID As System.Nullable(Of Integer)) As Integer
        Return CInt(Me.ExecuteMethodCall(Me, DirectCast(System.Reflection.MethodBase.GetCurrentMethod, System.Reflection.MethodInfo), pTNID, pUserID).ReturnValue)
    End Function

    ''' <summary>
    ''' IsComposable marks a database function rather than a procedure. Inside a LINQ query a call
    ''' to it is translated into the SQL text; called directly as here, it runs on its own round
    ''' trip through ExecuteMethodCall. The Nullable(Of Boolean) result is Nothing when the function
    ''' returns NULL.
    ''' </summary>
    <System.Data.Linq.Mapping.Function(Name:="dbo.isValidColumn", IsComposable:=True)>
    Public Function isValidColumn(<System.Data.Linq.Mapping.Parameter(Name:="TableName", DbType:="VarChar(200)")> ByVal tableName As String, <System.Data.Linq.Mapping.Parameter(Name:="ColumnName", DbType:="VarChar(200)")> ByVal columnName As String) As System.Nullable(Of Boolean)
        Return CType(Me.ExecuteMethodCall(Me, DirectCast(System.Reflection.MethodBase.GetCurrentMethod, System.Reflection.MethodInfo), tableName, columnName).ReturnValue, System.Nullable(Of Boolean))
    End Function

    ''' <summary>
    ''' This function is composable and table-valued. CreateMethodCallQuery returns a deferred
    ''' IQueryable, so nothing runs until it is enumerated. Further Where or Select clauses on the
    ''' result are folded into the same SQL statement instead of filtering in memory.
    ''' </summary>
    <System.Data.Linq.Mapping.Function(Name:="dbo.getRecommendedRatesXMLForSST", IsComposable:=True)>
    Public Function getRecommendedRatesXMLForSST(<System.Data.Linq.Mapping.Parameter(DbType:="Int")> ByVal recEvalID As System.Nullable(Of Integer), <System.Data.Linq.Mapping.Parameter(DbType:="Int")> ByVal userID As System.Nullable(Of Integer)) As System.Linq.IQueryable(Of getRecommendedRatesXMLForSSTResult)
        Return Me.CreateMethodCallQuery(Of getRecommendedRatesXMLForSSTResult)(Me, DirectCast(System.Reflection.MethodBase.GetCurrentMethod, System.Reflection.MethodInfo), recEvalID, userID)
    End Function

    ''' <summary>
    ''' pPoNo is declared VarChar(20) and pUserID Int. Rows are materialised as
    ''' SP_PO_List_StatusResult objects as the single-pass sequence is read.
    ''' </summary>
    <System.Data.Linq.Mapping.Function(Name:="dbo.SP_PO_List_Status")>
    Public Function SP_PO_List_Status(<System.Data.Linq.Mapping.Parameter(DbType:="VarChar(20)")> ByVal pPoNo As String, <System.Data.Linq.Mapping.Parameter(DbType:="Int")> ByVal pUserID As System.Nullable(Of Integer)) As System.Data.Linq.ISingleResult(Of SP_PO_List_StatusResult)
        Return CType(Me.ExecuteMethodCall(Me, DirectCast(System.Reflection.MethodBase.GetCurrentMethod, System.Reflection.MethodInfo), pPoNo, pUserID).ReturnValue, System.Data.Linq.ISingleResult(Of SP_PO_List_StatusResult))
    End Function

    ''' <summary>
    ''' The nullable user identifier is the only value passed. Nothing sends NULL, and how the
    ''' procedure treats a NULL user is decided in the database, not here.
    ''' </summary>
    <System.Data.Linq.Mapping.Function(Name:="dbo.SP_Labtest_List")>
    Public Function SP_Labtest_List(<System.Data.Linq.Mapping.Parameter(DbType:="Int")> ByVal pUserID As System.Nullable(Of Integer)) As System.Data.Linq.ISingleResult(Of SP_Labtest_ListResult)
        Return CType(Me.ExecuteMethodCall(Me, DirectCast(System.Reflection.MethodBase.GetCurrentMethod, System.Reflection.MethodInfo), pUserID).ReturnValue, System.Data.Linq.ISingleResult(Of SP_Labtest_ListResult))
    End Function

    ''' <summary>
    ''' Same shape as SP_Labtest_List: one nullable user ID in, one result set out, readable once.
    ''' </summary>
    <System.Data.Linq.Mapping.Function(Name:="dbo.SP_Recommendation_List")>
    Public Function SP_Recommendation_List(<System.Data.Linq.Mapping.Parameter(DbType:="Int")> ByVal pUserID As System.Nullable(Of Integer)) As System.Data.Linq.ISingleResult(Of SP_Recommendation_ListResult)
        Return CType(Me.ExecuteMethodCall(Me, DirectCast(System.Reflection.MethodBase.GetCurrentMethod, System.Reflection.MethodInfo), pUserID).ReturnValue, System.Data.Linq.ISingleResult(Of SP_Recommendation_ListResult))
    End Function

    ''' <summary>
    ''' Here the Visual Basic parameter is userID rather than pUserID. With no Name attribute, that
    ''' spelling is the SQL parameter name sent, so it cannot be changed to match the others without
    ''' also changing what the procedure receives.
    ''' </summary>
    <System.Data.Linq.Mapping.Function(Name:="dbo.SP_WC_POItems")>
    Public Function SP_WC_POItems(<System.Data.Linq.Mapping.Parameter(DbType:="Int")> ByVal userID As System.Nullable(Of Integer)) As System.Data.Linq.ISingleResult(Of SP_WC_POItemsResult)
        Return CType(Me.ExecuteMethodCall(Me, DirectCast(System.Reflection.MethodBase.GetCurrentMethod, System.Reflection.MethodInfo), userID).ReturnValue, System.Data.Linq.ISingleResult(Of SP_WC_POItemsResult))
    End Function

    ''' <summary>
    ''' tblName and tblKey are sent as VarChar(250) parameter values, not as SQL identifiers, so any
    ''' table or key text reaches the procedure as ordinary parameter data.
    ''' </summary>
    <System.Data.Linq.Mapping.Function(Name:="dbo.SP_CornerPost_GetID_ByTable")>
    Public Function SP_CornerPost_GetID_ByTable(<System.Data.Linq.Mapping.Parameter(DbType:="VarChar(250)")> ByVal tblName As String, <System.Data.Linq.Mapping.Parameter(DbType:="VarChar(250)")> ByVal tblKey As String, <System.Data.Linq.Mapping.Parameter(DbType:="Int")> ByVal pUserID As System.Nullable(Of Integer)) As System.Data.Linq.ISingleResult(Of SP_CornerPost_GetID_ByTableResult)
        Return CType(Me.ExecuteMethodCall(Me, DirectCast(System.Reflection.MethodBase.GetCurrentMethod, System.Reflection.MethodInfo), tblName, tblKey, pUserID).ReturnValue, System.Data.Linq.ISingleResult(Of SP_CornerPost_GetID_ByTableResult))
    End Function

    ''' <summary>
    ''' errorMsg is ByRef and mapped to the procedure's ErrorMsg parameter. Its current value is
    ''' sent in, and the value the procedure leaves there is copied back after the call.
    ''' </summary>
    <System.Data.Linq.Mapping.Function(Name:="dbo.sp_ApplicationComment_DefaultComments")>
    Public Function sp_ApplicationComment_DefaultComments(<System.Data.Linq.Mapping.Parameter(Name:="AdviserID", DbType:="Int")> ByVal adviserID As System.Nullable(Of Integer), <System.Data.Linq.Mapping.Parameter(DbType:="Int")> ByVal pUserID As System.Nullable(Of Integer), <System.Data.Linq.Mapping.Parameter(Name:="ErrorMsg", DbType:="VarChar(255)")> ByRef errorMsg As String) As Integer
        ' The call must complete before the output value is read, because both the output
        ' parameter and the return value are taken from the IExecuteResult it returns.
        Dim result As System.Data.Linq.IExecuteResult = Me.ExecuteMethodCall(Me, DirectCast(System.Reflection.MethodBase.GetCurrentMethod, System.Reflection.MethodInfo), adviserID, pUserID, errorMsg)
        ' Index 2 is the zero-based position of errorMsg in the method's parameter list: adviserID
        ' is 0, pUserID is 1 and errorMsg is 2. Inserting a parameter before errorMsg would read
        ' the wrong value unless this index moves too.
        errorMsg = CStr(result.GetParameterValue(2))
        ' This is read after the output parameter. CInt gives 0 when the return value is Nothing.
        Return CInt(result.ReturnValue)
    End Function

    ''' <summary>
    ''' Same contract as sp_ApplicationComment_DefaultComments but for a different procedure: ByRef
    ''' errorMsg is written back from position 2, and the Integer is the RETURN value.
    ''' </summary>
    <System.Data.Linq.Mapping.Function(Name:="dbo.sp_TimingComment_DefaultComments")>
    Public Function sp_TimingComment_DefaultComments(<System.Data.Linq.Mapping.Parameter(Name:="AdviserID", DbType:="Int")> ByVal adviserID As System.Nullable(Of Integer), <System.Data.Linq.Mapping.Parameter(DbType:="Int")> ByVal pUserID As System.Nullable(Of Integer), <System.Data.Linq.Mapping.Parameter(Name:="ErrorMsg", DbType:="VarChar(255)")> ByRef errorMsg As String) As Integer
        Dim result As System.Data.Linq.IExecuteResult = Me.ExecuteMethodCall(Me, DirectCast(System.Reflection.MethodBase.GetCurrentMethod, System.Reflection.MethodInfo), adviserID, pUserID, errorMsg)
        errorMsg = CStr(result.GetParameterValue(2))
        Return CInt(result.ReturnValue)
    End Function

    ''' <summary>
    ''' Takes the same three arguments as SP_CornerPost_GetID_ByTable, but declares the two text
    ''' parameters as VarChar(100) rather than VarChar(250). The two wrappers should not be swapped
    ''' on the assumption that their limits are identical.
    ''' </summary>
    <System.Data.Linq.Mapping.Function(Name:="dbo.getUniqueIDByTable")>
    Public Function getUniqueIDByTable(<System.Data.Linq.Mapping.Parameter(DbType:="VarChar(100)")> ByVal tblName As String, <System.Data.Linq.Mapping.Parameter(DbType:="VarChar(100)")> ByVal tblKey As String, <System.Data.Linq.Mapping.Parameter(DbType:="Int")> ByVal pUserID As System.Nullable(Of Integer)) As System.Data.Linq.ISingleResult(Of getUniqueIDByTableResult)
        Return CType(Me.ExecuteMethodCall(Me, DirectCast(System.Reflection.MethodBase.GetCurrentMethod, System.Reflection.MethodInfo), tblName, tblKey, pUserID).ReturnValue, System.Data.Linq.ISingleResult(Of getUniqueIDByTableResult))
    End Function

    ''' <summary>
    ''' The dates travel as VarChar(25) strings, unlike the DateTime parameters of
    ''' SP_RPT_ZalsaBex_ProdForSplitPadAct. Their format is whatever text the caller builds, and the
    ''' procedure must parse it. pPaddocks is VarChar(MAX), so its length is not capped by the
    ''' parameter declaration.
    ''' </summary>
    <System.Data.Linq.Mapping.Function(Name:="dbo.SP_ExportToExcel_Results")>
    Public Function SP_ExportToExcel_Results(<System.Data.Linq.Mapping.Parameter(DbType:="Int")> ByVal pUserID As System.Nullable(Of Integer), <System.Data.Linq.Mapping.Parameter(DbType:="VarChar(25)")> ByVal pDateFrom As String, <System.Data.Linq.Mapping.Parameter(DbType:="VarChar(25)")> ByVal pDateTo As String, <System.Data.Linq.Mapping.Parameter(DbType:="VarChar(MAX)")> ByVal pPaddocks As String) As System.Data.Linq.ISingleResult(Of SP_ExportToExcel_ResultsResult)
        Return CType(Me.ExecuteMethodCall(Me, DirectCast(System.Reflection.MethodBase.GetCurrentMethod, System.Reflection.MethodInfo), pUserID, pDateFrom, pDateTo, pPaddocks).ReturnValue, System.Data.Linq.ISingleResult(Of SP_ExportToExcel_ResultsResult))
    End Function

    ''' <summary>
    ''' Adds pAnalytes (VarChar(MAX)) and a nullable pEvalID to the arguments of
    ''' SP_ExportToExcel_Results. Its rows come back as a separate type,
    ''' SP_ExportToExcel_Results2Result, so column changes in one procedure's result do not carry
    ''' over to the other.
    ''' </summary>
    <System.Data.Linq.Mapping.Function(Name:="dbo.SP_ExportToExcel_Results2")>
    Public Function SP_ExportToExcel_Results2(<System.Data.Linq.Mapping.Parameter(DbType:="Int")> ByVal pUserID As System.Nullable(Of Integer), <System.Data.Linq.Mapping.Parameter(DbType:="VarChar(25)")> ByVal pDateFrom As String, <System.Data.Linq.Mapping.Parameter(DbType:="VarChar(25)")> ByVal pDateTo As String, <System.Data.Linq.Mapping.Parameter(DbType:="VarChar(MAX)")> ByVal pPaddocks As String, <System.Data.Linq.Mapping.Parameter(DbType:="VarChar(MAX)")> ByVal pAnalytes As String, <System.Data.Linq.Mapping.Parameter(DbType:="Int")> ByVal pEvalID As System.Nullable(Of Integer)) As System.Data.Linq.ISingleResult(Of SP_ExportToExcel_Results2Result)
        Return CType(Me.ExecuteMethodCall(Me, DirectCast(System.Reflection.MethodBase.GetCurrentMethod, System.Reflection.MethodInfo), pUserID, pDateFrom, pDateTo, pPaddocks, pAnalytes, pEvalID).ReturnValue, System.Data.Linq.ISingleResult(Of SP_ExportToExcel_Results2Result))
    End Function
End Class
