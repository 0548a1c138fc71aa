''' <summary>
''' Each test gets its own database file through Database, writes an object graph or raw SQL rows
''' with one AggregationDataContext, and then reads everything back through a second context opened
''' on the same file. Because of that second context, the assertions see what was stored rather than
''' objects cached by the writer. Most graphs are inserted by calling InsertOnSubmit on a root
''' entity only. The children, parents and link rows reached through its associations go in with it
''' on SubmitChanges, and the reads walk those associations in both directions. The remaining tests
''' cover schema creation, the views, optimistic concurrency with deletes, and the error text for an
''' unknown stored procedure.
''' </summary>
Public Class DataJobTests

    <Fact>
    Public Sub CreateDatabaseMakesEveryTableOfTheMapping()
        Using db As New Database(), context As AggregationDataContext = db.Open()
            For Each table In context.Mapping.GetTables()
                ' GetTable with the row type taken from the mapping queries that table. Cast(Of
                ' Object) makes the non-generic table enumerable for Assert.Empty, so a mapped
                ' table that CreateDatabase did not create fails the query, and any row in a new
                ' file fails the check.
                Assert.Empty(context.GetTable(table.RowType.Type).Cast(Of Object)())
            Next
        End Using
    End Sub

    <Fact>
    Public Sub AnAdviserSavesWithItsContactCommentsAndRecommendations()
        Using db As New Database()
            Using context As AggregationDataContext = db.Open()
                ' Only the adviser is passed to InsertOnSubmit below. The Contact set here and
                ' every child added to its collections are inserted with it, because LINQ to SQL
                ' follows the associations of a new entity when SubmitChanges runs.
                Dim adviser As New Adviser With {.UserID = 1, .AdviserID = 2, .LoginName = "jo", .Password = New Data.Linq.Binary({1}), .Licence = New Data.Linq.Binary({2}),
                    .Contact = New Contact With {.UserID = 1, .ContactID = 3, .Surname = "Smith"}}
                adviser.AdviserComments.Add(New AdviserComment With {.CentralAdviserCommentID = 1, .AdviserCommentID = 1, .AdviserCommentName = "soil", .Category = "S", .Comment = "acid"})
                adviser.AdviserEvaluations.Add(New AdviserEvaluation With {.AdviserEvaluationID = 1, .EvaluationID = 5})
                adviser.AdviserEvaluationModelParameters.Add(New AdviserEvaluationModelParameter With {.AdviserEvaluationModelParameterID = 1, .EvaluationModelParameterID = 6})
                adviser.AdviserFPD_Blends.Add(New AdviserFPD_Blend With {.AdviserFPD_BlendID = 1, .FPDBlendID = 7})
                adviser.AdviserRecommendations.Add(New AdviserRecommendation With {.AdviserRecommendationID = 1, .RecommendationID = 8})
                ' RecommendationID 8 matches the AdviserRecommendation above by number only; the
                ' two objects are not linked to each other, and both are checked separately on
                ' read.
                adviser.Recommendations.Add(New Recommendation With {.RecommendationID = 8, .RecommendationName = "wheat"})
                adviser.AdviserLocations.Add(New AdviserLocation With {.AdviserLocationID = 9})
                ' The timing comment names the adviser by the plain number AdviserID 2 rather than
                ' through an association, so nothing reaches it from the adviser and it is
                ' inserted on its own below.
                Dim timing As New TimingComment With {.UserID = 1, .TimingCommentID = 4, .AdviserID = 2, .Abbreviation = "PRE", .TimingCommentName = "Pre-sowing"}
                ' The child gets its TimingCommentID from this collection Add, and the read-back
                ' relies on that key when it reaches the name through the child's TimingComment.
                timing.AdviserTimingComments.Add(New AdviserTimingComment With {.AdviserTimingCommentID = 1})
                context.Advisers.InsertOnSubmit(adviser)
                context.TimingComments.InsertOnSubmit(timing)
                ' This row has bare IDs and no object links, so it has to be read back straight
                ' from its own table.
                context.AdviserApplicationComments.InsertOnSubmit(New AdviserApplicationComment With {.UserID = 1, .AdviserApplicationCommentID = 1, .ApplicationCommentID = 3})
                ' One SubmitChanges writes the whole graph; LINQ to SQL orders the inserts so that
                ' parents precede the rows that refer to them.
                context.SubmitChanges()
            End Using
            ' A second context starts with an empty identity cache, so every value below is loaded
            ' from the file rather than reused from the writer.
            Using context As AggregationDataContext = db.Open()
                ' Single throws unless exactly one adviser row exists, so following the
                ' associations must not have written the adviser twice.
                Dim adviser As Adviser = context.Advisers.Single()
                Assert.Equal("Smith", adviser.Contact.Surname)
                Assert.Equal("acid", adviser.AdviserComments.Single().Comment)
                Assert.Equal(5, adviser.AdviserEvaluations.Single().EvaluationID)
                Assert.Equal(6, adviser.AdviserEvaluationModelParameters.Single().EvaluationModelParameterID)
                Assert.Equal(7, adviser.AdviserFPD_Blends.Single().FPDBlendID)
                Assert.Equal(8, adviser.AdviserRecommendations.Single().RecommendationID)
                Assert.Equal("wheat", adviser.Recommendations.Single().RecommendationName)
                Assert.Equal(9, adviser.AdviserLocations.Single().AdviserLocationID)
                ' Within one context LINQ to SQL returns one object per row, so the location's
                ' Adviser back-reference must be the very instance loaded above, not merely an
                ' equal one.
                Assert.Same(adviser, adviser.AdviserLocations.Single().Adviser)
                ' This reads the child table first and navigates up to the parent, which checks
                ' the TimingCommentID that the collection Add filled in.
                Assert.Equal("Pre-sowing", context.AdviserTimingComments.Single().TimingComment.TimingCommentName)
                Assert.Equal(3, context.AdviserApplicationComments.Single().ApplicationCommentID)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub AFarmSavesWithItsOrganisationContactAndPaddocks()
        Using db As New Database()
            Using context As AggregationDataContext = db.Open()
                ' The organisation is the only object passed to InsertOnSubmit. The farm, its
                ' Contact, the paddock, the zone, the SeasonYear and the section all hang off it
                ' through associations.
                Dim organisation As New Organisation With {.UserID = 1, .OrganisationID = 2, .OrganisationName = "Agri Co"}
                Dim farm As New Farm With {.FarmID = 3, .FarmName = "Hillside", .Contact = New Contact With {.UserID = 1, .ContactID = 4, .Surname = "Brown", .Company = "Brown Farming"}}
                organisation.Farms.Add(farm)
                Dim paddock As New Paddock With {.PaddockID = 5, .PaddockName = "North"}
                farm.Paddocks.Add(paddock)
                Dim zone As New ManagementZone With {.ManagementZoneID = 6, .ManagementZoneName = "Zone A", .SeasonYear = New SeasonYear With {.UserID = 1, .SeasonYearID = 7, .GrowingYear = 2024}}
                paddock.ManagementZones.Add(zone)
                zone.PaddockSections.Add(New PaddockSection With {.PaddockSectionID = 8, .PaddockSectionName = "Section 1"})
                context.Organisations.InsertOnSubmit(organisation)
                ' These four rows refer to the graph by raw IDs (organisation 2, paddock 5, season
                ' year 7, farm 3), so each needs its own InsertOnSubmit and is found again by
                ' filtering on those IDs.
                context.OrganisationReferences.InsertOnSubmit(New OrganisationReference With {.UserID = 1, .OrganisationReferenceID = 1, .OrganisationID = 2, .Reference = "REF-1"})
                context.PaddockPlans.InsertOnSubmit(New PaddockPlan With {.UserID = 1, .PaddockPlanID = 1, .PaddockID = 5, .SeasonYearID = 7, .Comment = "canola"})
                context.GrowingSeasonComments.InsertOnSubmit(New GrowingSeasonComment With {.UserID = 1, .GrowingSeasonCommentID = 1, .FarmID = 3, .SeasonYearID = 7, .Comments = "dry"})
                context.Cot_DayDegrees.InsertOnSubmit(New Cot_DayDegree With {.UserID = 1, .CotNDayDegreeID = 1, .PaddockID = 5, .DayDegree = 12.5D})
                context.SubmitChanges()
            End Using
            Using context As AggregationDataContext = db.Open()
                ' The chained Single calls also prove that the organisation has exactly one farm,
                ' and that the farm has one paddock with one zone.
                Dim farm As Farm = context.Organisations.Single().Farms.Single()
                Assert.Equal("Brown Farming", farm.Contact.Company)
                Dim zone As ManagementZone = farm.Paddocks.Single().ManagementZones.Single()
                Assert.Equal(2024, zone.SeasonYear.GrowingYear)
                Assert.Equal("Section 1", zone.PaddockSections.Single().PaddockSectionName)
                ' This walks three parent links upward, from zone to paddock to farm, so each
                ' foreign key set by a collection Add going down is checked on the way back.
                Assert.Equal("Hillside", zone.PaddockSections.Single().ManagementZone.Paddock.Farm.FarmName)
                Assert.Equal("REF-1", context.OrganisationReferences.Single(Function(r) r.OrganisationID = 2).Reference)
                Assert.Equal("canola", context.PaddockPlans.Single(Function(p) p.PaddockID = 5).Comment)
                Assert.Equal("dry", context.GrowingSeasonComments.Single(Function(c) c.FarmID = 3).Comments)
                Assert.Equal(12.5D, context.Cot_DayDegrees.Single(Function(d) d.PaddockID = 5).DayDegree)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ALabTestSavesWithItsGroupResultsAndPreloggedSamples()
        Using db As New Database()
            Using context As AggregationDataContext = db.Open()
                ' Group 2 and section 3 are two parents of the same lab test. The section points
                ' at ManagementZoneID 4 by number, with no zone object in the graph.
                Dim group As New LabTestGroup With {.UserID = 1, .LabTestGroupID = 2, .ReportRef = "R2", .SearchKey = "1-2"}
                Dim section As New PaddockSection With {.UserID = 1, .PaddockSectionID = 3, .ManagementZoneID = 4, .PaddockSectionName = "S3"}
                Dim test As New LabTest With {.LabTestID = 5, .ReportRef = "R5", .SampleBagRef = "B5", .Barcode = "BC5", .SampleDate = #3/1/2024#}
                ' Adding the test to both collections sets both of its parent keys. The section is
                ' never passed to InsertOnSubmit; it is reached from the test through the
                ' back-reference this Add sets, and it is read back through test.PaddockSection.
                group.LabTests.Add(test)
                section.LabTests.Add(test)
                test.LabTestAnalytes.Add(New LabTestAnalyte With {.LabTestAnalyteID = 1, .AnalyteID = 10, .ResultValue = 6.2})
                ' No key is set on the CSBP, soil or plant rows, so the keys checked later come
                ' only from these associations.
                Dim csbp As New LabTestCSBP With {.AnalysisDate = #3/5/2024#, .ReceivedDate = #3/2/2024#}
                test.LabTestCSBPs.Add(csbp)
                ' The soil row is linked to both the CSBP row and the test, so it carries both
                ' parent keys and can be read back through the CSBP.
                Dim soil As New LabTestCSBPSoil With {.SoilColour = "red", .LabTestCSBP = csbp}
                test.LabTestCSBPSoils.Add(soil)
                ' This is an empty plant row, so its LabTestID of 5 on read can come only from
                ' this Add.
                test.LabTestCSBPPlants.Add(New LabTestCSBPPlant())
                ' The prelogged row is never given a Barcode here, yet the read expects BC5, the
                ' test's barcode, so that value comes only from assigning .LabTest.
                Dim prelogged As New LabTestPrelogged With {.LabTestPreloggedID = 6, .PurchaseOrderNo = "PO1", .LabTest = test}
                section.LabTestPreloggeds.Add(prelogged)
                prelogged.LabTestPreloggedPaddocks.Add(New LabTestPreloggedPaddock With {.LabTestPreloggedPaddockID = 1, .PaddockID = 7})
                context.LabTestGroups.InsertOnSubmit(group)
                ' LabTestGP refers to test 5 by number only and is inserted on its own.
                context.LabTestGPs.InsertOnSubmit(New LabTestGP With {.UserID = 1, .LabTestID = 5})
                context.SubmitChanges()
            End Using
            Using context As AggregationDataContext = db.Open()
                Dim test As LabTest = context.LabTestGroups.Single().LabTests.Single()
                Assert.Equal("S3", test.PaddockSection.PaddockSectionName)
                Assert.Equal(6.2, test.LabTestAnalytes.Single().ResultValue)
                Assert.Equal(#3/5/2024#, test.LabTestCSBPs.Single().AnalysisDate)
                Assert.Equal("red", test.LabTestCSBPs.Single().LabTestCSBPSoils.Single().SoilColour)
                Assert.Equal(5, test.LabTestCSBPPlants.Single().LabTestID)
                ' The prelogged row is reached from the test's side, which is the reverse of the
                ' .LabTest assignment made when writing.
                Dim prelogged As LabTestPrelogged = test.LabTestPreloggeds.Single()
                Assert.Equal("BC5", prelogged.Barcode)
                Assert.Equal(3, prelogged.PaddockSection.PaddockSectionID)
                Assert.Equal(7, prelogged.LabTestPreloggedPaddocks.Single().PaddockID)
                Assert.Equal(5, context.LabTestGPs.Single().LabTestID)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ARecommendationSavesWithItsBlendsEvaluationsAndRates()
        Using db As New Database()
            Using context As AggregationDataContext = db.Open()
                ' AdviserID 3 is a plain number; no adviser row is inserted in this test.
                Dim recommendation As New Recommendation With {.UserID = 1, .RecommendationID = 2, .AdviserID = 3, .RecommendationName = "Canola 2024"}
                Dim evaluation As New RecommendationEvaluation With {.RecommendationEvaluationID = 4, .TargetYield = 2.5, .Sequence = 1}
                recommendation.RecommendationEvaluations.Add(evaluation)
                evaluation.RecommendationEvaluationAnalytes.Add(New RecommendationEvaluationAnalyte With {.RecommendationEvaluationAnalyteID = 1, .AnalyteID = 10, .ActualApplyAmount = 40})
                ' The timing comment and the other blend are attached only through the blend's
                ' references below, so their inserts follow from the recommendation being
                ' inserted.
                Dim timing As New TimingComment With {.UserID = 1, .TimingCommentID = 5, .Abbreviation = "TD", .TimingCommentName = "Top dress"}
                Dim other As New OtherBlend With {.CentralOtherBlendID = 1, .UserID = 1, .OtherBlendID = 6, .OtherBlendName = "Lime"}
                other.OtherBlendNutrients.Add(New OtherBlendNutrient With {.OtherBlendNutrientID = 1, .NutrientID = 20, .NutrientPercent = 38.5})
                Dim blend As New RecommendationBlend With {.RecommendationBlendID = 7, .Sequence = 1, .TimingComment = timing, .OtherBlend = other}
                recommendation.RecommendationBlends.Add(blend)
                ' The rate names evaluation 4 by number, the same ID given to the evaluation
                ' above; the read-back filter relies on the two matching.
                blend.RecommendationBlendRates.Add(New RecommendationBlendRate With {.RecommendationBlendRateID = 1, .RecommendationEvaluationID = 4, .Rate = 80, .Selected = True})
                recommendation.RecommendationBlendActuals.Add(New RecommendationBlendActual With {.RecommendationBlendActualID = 8, .Sequence = 1})
                context.Recommendations.InsertOnSubmit(recommendation)
                ' This row and the ones after it refer to recommendation 2 or evaluation 4 by
                ' number and are inserted one by one, and the reads filter on the same numbers.
                context.RecommendationBlendActualRates.InsertOnSubmit(New RecommendationBlendActualRate With {.CentralRecommendationBlendActualRateID = 1, .UserID = 1, .RecommendationBlendActualID = 8, .RecommendationEvaluationID = 4, .Rate = 75})
                context.RecommendationEvaluationCSBPBNSSoils.InsertOnSubmit(New RecommendationEvaluationCSBPBNSSoil With {.UserID = 1, .RecommendationEvaluationID = 4, .Price = 300})
                context.RecommendationEvaluationCSBPLimes.InsertOnSubmit(New RecommendationEvaluationCSBPLime With {.UserID = 1, .RecommendationEvaluationID = 4, .pHDesired = 5.5})
                context.RecommendationEvaluationRyegrassNSLinks.InsertOnSubmit(New RecommendationEvaluationRyegrassNSLink With {.UserID = 1, .RecommendationEvaluationRyegrassNSLinkID = 1, .RecommendationEvaluationID = 4, .Month = 6})
                context.FPD_Blends.InsertOnSubmit(New FPD_Blend With {.FPDBlendID = 9, .UserID = 1, .BlendCode = "AG", .BlendName = "Agras", .FPDStatusID = "A", .SearchKey = "1-9"})
                ' CentralEvaluationModelParameterID is left unset, yet the read expects a positive
                ' value, so the database must assign it on insert.
                context.EvaluationModelParameters.InsertOnSubmit(New EvaluationModelParameter With {.UserID = 1, .EvaluationModelParameterName = "Wheat", .Price = 280, .SearchKey = "1-wheat"})
                context.RecommendationGroups.InsertOnSubmit(New RecommendationGroup With {.UserID = 1, .RecommendationGroupID = 1, .RecommendationGroupName = "Spring"})
                context.RecommendationCSBPs.InsertOnSubmit(New RecommendationCSBP With {.UserID = 1, .RecommendationID = 2, .IrrigationUsed = True})
                context.RecommendationWBAcreGrains.InsertOnSubmit(New RecommendationWBAcreGrain With {.UserID = 1, .RecommendationID = 2})
                context.RecommendationWBAcrePastures.InsertOnSubmit(New RecommendationWBAcrePasture With {.UserID = 1, .RecommendationID = 2})
                Dim lanvi As New RecommendationLanviNo With {.UserID = 1, .RecommendationLanviNoID = 11}
                ' The link row brings in a new Paddock through its association, and the read
                ' reaches the paddock's name through that same link.
                lanvi.RecommendationLanviNoPaddocks.Add(New RecommendationLanviNoPaddock With {.RecommendationLanviNoPaddockID = 1, .Paddock = New Paddock With {.UserID = 1, .PaddockID = 12, .FarmID = 1, .PaddockName = "East"}})
                context.RecommendationLanviNos.InsertOnSubmit(lanvi)
                context.DBVersions.InsertOnSubmit(New DBVersion With {.UserID = 1, .DBVersionID = 1, .Version = 42})
                context.UserDataUploadHistories.InsertOnSubmit(New UserDataUploadHistory With {.UserID = 1, .UploadSuccess = 1, .ClientFileName = "north.bpm"})
                context.SubmitChanges()
            End Using
            Using context As AggregationDataContext = db.Open()
                Dim recommendation As Recommendation = context.Recommendations.Single()
                Dim evaluation As RecommendationEvaluation = recommendation.RecommendationEvaluations.Single()
                Assert.Equal(40.0, evaluation.RecommendationEvaluationAnalytes.Single().ActualApplyAmount)
                Dim blend As RecommendationBlend = recommendation.RecommendationBlends.Single()
                Assert.Equal("Top dress", blend.TimingComment.TimingCommentName)
                Assert.Equal(38.5, blend.OtherBlend.OtherBlendNutrients.Single().NutrientPercent)
                ' The filter uses the evaluation's ID as read back rather than the literal 4, so
                ' if the two inserts' keys disagreed, no rate would be found.
                Assert.Equal(80.0, blend.RecommendationBlendRates.Single(Function(r) r.RecommendationEvaluationID = evaluation.RecommendationEvaluationID).Rate)
                Assert.Equal(8, recommendation.RecommendationBlendActuals.Single().RecommendationBlendActualID)
                Assert.Equal(75.0, context.RecommendationBlendActualRates.Single(Function(r) r.RecommendationBlendActualID = 8).Rate)
                Assert.Equal(300.0, context.RecommendationEvaluationCSBPBNSSoils.Single(Function(r) r.RecommendationEvaluationID = 4).Price)
                Assert.Equal(5.5, context.RecommendationEvaluationCSBPLimes.Single(Function(r) r.RecommendationEvaluationID = 4).pHDesired)
                Assert.Equal(6, context.RecommendationEvaluationRyegrassNSLinks.Single(Function(r) r.RecommendationEvaluationID = 4).Month)
                Assert.Equal("Agras", context.FPD_Blends.Single(Function(b) b.SearchKey = "1-9").BlendName)
                Assert.True(context.EvaluationModelParameters.Single(Function(p) p.SearchKey = "1-wheat").CentralEvaluationModelParameterID > 0)
                Assert.Equal("Spring", context.RecommendationGroups.Single().RecommendationGroupName)
                Assert.True(context.RecommendationCSBPs.Single(Function(r) r.RecommendationID = 2).IrrigationUsed)
                Assert.Equal(2, context.RecommendationWBAcreGrains.Single().RecommendationID)
                Assert.Equal(2, context.RecommendationWBAcrePastures.Single().RecommendationID)
                Assert.Equal("East", context.RecommendationLanviNos.Single().RecommendationLanviNoPaddocks.Single().Paddock.PaddockName)
                Assert.Equal(42, context.DBVersions.Single().Version)
                Assert.Equal("north.bpm", context.UserDataUploadHistories.Single().ClientFileName)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ABpamClientFileSavesWithItsTablesOwnersAndShares()
        ' Most rows below carry this GUID, and a few carry the file name as well, which ties them
        ' to one client file. The share header, deleted-file and table-column rows use neither.
        Const file As String = "north.bpm", guid As String = "6f1c"
        Using db As New Database()
            Using context As AggregationDataContext = db.Open()
                context.BPAM_ids.InsertOnSubmit(New BPAM_id With {.UserID = 1, .ClientFileName = file, .ID = 1, .BusName = "North Pty"})
                context.BPAM_Farms.InsertOnSubmit(New BPAM_Farm With {.UserID = 1, .ClientFileName = file, .ClientFileNameGUID = guid, .farmID = 1, .farmname = "North"})
                context.BPAM_PadMasters.InsertOnSubmit(New BPAM_PadMaster With {.UserID = 1, .ClientFileNameGUID = guid, .pad_Number = 3, .pad_Name = "Creek"})
                context.BPAM_PadMaps.InsertOnSubmit(New BPAM_PadMap With {.UserID = 1, .ClientFileNameGUID = guid, .ID = 1, .pad_ID = 3, .padShape = New Data.Linq.Binary({9, 9})})
                context.BPAM_FarmMaps.InsertOnSubmit(New BPAM_FarmMap With {.UserID = 1, .ClientFileNameGUID = guid, .ID = 1, .MapName = "Whole farm"})
                context.BPAM_pUsages.InsertOnSubmit(New BPAM_pUsage With {.UserID = 1, .ClientFileNameGUID = guid, .ID = 1, .Pad_Number = 3, .area = 40.5})
                context.BPAM_Fertilisers.InsertOnSubmit(New BPAM_Fertiliser With {.UserID = 1, .ClientFileNameGUID = guid, .fID = 1, .Rate = 100})
                context.BPAM_ChemMixes.InsertOnSubmit(New BPAM_ChemMix With {.UserID = 1, .ClientFileNameGUID = guid, .ID = 1, .Operator = "Sam"})
                context.BPAM_DiaryMedias.InsertOnSubmit(New BPAM_DiaryMedia With {.UserID = 1, .ClientFileName = file, .ClientFileNameGUID = guid, .ID = 1, .MediaSubject = "flood"})
                ' The analytes are added to the test's collection without a test key; that key is
                ' filled on submit, and the read checks the link from both ends.
                Dim test As New BPAM_LabTest With {.UserID = 1, .ClientFileNameGUID = guid, .ID = 4, .Barcode = "X4"}
                test.BPAM_LabTestAnalytes.Add(New BPAM_LabTestAnalyte With {.ID = 1, .ResultValue = 7.1})
                context.BPAM_LabTests.InsertOnSubmit(test)
                context.BPAM_RepExtensionFiles.InsertOnSubmit(New BPAM_RepExtensionFile With {.UserID = 1, .ClientFileNameGUID = guid, .ID = 1, .FileName = "cover.pdf"})
                ' RequestorUserID 1 and IntendedUserID 2 name the two users, and the change-owner
                ' row below belongs to user 2.
                context.BPAM_ClientFileOwners.InsertOnSubmit(New BPAM_ClientFileOwner With {.ClientFileName = file, .ClientFileNameGUID = guid, .RequestorUserID = 1, .IntendedUserID = 2})
                context.BPAM_ClientFileChangeOwners.InsertOnSubmit(New BPAM_ClientFileChangeOwner With {.UserID = 2, .ClientFileNameGUID = guid, .IsSuccessful = True})
                ' Only the share header is inserted; its detail row follows through the
                ' collection.
                Dim share As New BPAM_ClientFileShare_HDR With {.UserID = 1, .ShareUserID = 2, .ShareGUID = "s1"}
                share.BPAM_ClientFileShare_DTLs.Add(New BPAM_ClientFileShare_DTL With {.ClientFileNameGUID = guid, .ReadOnly = True})
                context.BPAM_ClientFileShare_HDRs.InsertOnSubmit(share)
                context.BPAM_DeletedClientFiles.InsertOnSubmit(New BPAM_DeletedClientFile With {.UserID = 1, .ClientFileName = "old.bpm"})
                context.BPAM_TablePrimaryColumns.InsertOnSubmit(New BPAM_TablePrimaryColumn With {.TableName = "Paddock", .ClientPrimaryKeyColumnName = "pad_Number", .AggregationTableName = "BPAM_PadMaster"})
                context.BPAM_TablePrimaryColumn_SRDTs.InsertOnSubmit(New BPAM_TablePrimaryColumn_SRDT With {.TableName = "Farm", .ClientPrimaryKeyColumnName = "farmID", .AggregationTableName = "BPAM_Farms"})
                ' The mapped rows are written first, and the two rows after are plain SQL on the
                ' same context.
                context.SubmitChanges()
                ' ExecuteCommand turns the {0} to {4} placeholders into parameters, so the date,
                ' the new GUID and the boolean are passed as typed values. The later reads then go
                ' through the mapped tables.
                context.ExecuteCommand("INSERT INTO BPAM_RecTemplates (UserID, tName, DateModified, UniqueRefLocal, IsActive) VALUES ({0}, {1}, {2}, {3}, {4})", 1, "Standard", Date.Today, System.Guid.NewGuid(), True)
                context.ExecuteCommand("INSERT INTO BPAM_Reg_Recommendations (UserID, RegKey, RegValue) VALUES ({0}, {1}, {2})", 1, "Units", "metric")
            End Using
            Using context As AggregationDataContext = db.Open()
                Assert.Equal("North Pty", context.BPAM_ids.Single().BusName)
                Assert.Equal("North", context.BPAM_Farms.Single(Function(f) f.ClientFileNameGUID = guid).farmname)
                Assert.Equal("Creek", context.BPAM_PadMasters.Single().pad_Name)
                ' Binary compares by content, so a fresh Binary holding the same bytes matches
                ' what was stored.
                Assert.Equal(New Data.Linq.Binary({9, 9}), context.BPAM_PadMaps.Single().padShape)
                Assert.Equal("Whole farm", context.BPAM_FarmMaps.Single().MapName)
                Assert.Equal(40.5, context.BPAM_pUsages.Single().area)
                Assert.Equal(100.0, context.BPAM_Fertilisers.Single().Rate)
                Assert.Equal("Sam", context.BPAM_ChemMixes.Single().Operator)
                Assert.Equal("flood", context.BPAM_DiaryMedias.Single().MediaSubject)
                Assert.Equal(7.1, context.BPAM_LabTests.Single().BPAM_LabTestAnalytes.Single().ResultValue)
                ' This reads the analyte first and goes up to its test, the reverse of the check
                ' above.
                Assert.Equal("X4", context.BPAM_LabTestAnalytes.Single().BPAM_LabTest.Barcode)
                Assert.Equal("cover.pdf", context.BPAM_RepExtensionFiles.Single().FileName)
                Assert.Equal(2, context.BPAM_ClientFileOwners.Single().IntendedUserID)
                Assert.Equal(True, context.BPAM_ClientFileChangeOwners.Single().IsSuccessful)
                Assert.True(context.BPAM_ClientFileShare_HDRs.Single().BPAM_ClientFileShare_DTLs.Single().ReadOnly)
                Assert.Equal("old.bpm", context.BPAM_DeletedClientFiles.Single().ClientFileName)
                Assert.Equal("BPAM_PadMaster", context.BPAM_TablePrimaryColumns.Single().AggregationTableName)
                Assert.Equal("BPAM_Farms", context.BPAM_TablePrimaryColumn_SRDTs.Single().AggregationTableName)
                Assert.Equal("Standard", context.BPAM_RecTemplates.Single().tName)
                Assert.Equal("metric", context.BPAM_Reg_Recommendations.Single().RegValue)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ACropPriceMasterSavesWithItsPricesDetailsAndManagers()
        Using db As New Database()
            Using context As AggregationDataContext = db.Open()
                ' No key is set on the master or its children. The children's link to the master
                ' is made only by these collection Adds, and it is checked from the detail's side
                ' on read.
                Dim master As New BPAM_CropPrice_Master With {.CropName = "Barley", .TradingNameID = 3, .ModifiedByUserID = 1}
                master.BPAM_CropPrices.Add(New BPAM_CropPrice With {.Price = 255.5D, .IsActive = True})
                master.BPAM_CropPrice_Details.Add(New BPAM_CropPrice_Detail With {.ClientFileNameGUID = "6f1c", .cID = 12})
                context.BPAM_CropPrice_Masters.InsertOnSubmit(master)
                ' The manager refers to trading name 3 by number, the same value as the master's
                ' TradingNameID.
                context.BPAM_CropPrice_Managers.InsertOnSubmit(New BPAM_CropPrice_Manager With {.TradingNameID = 3, .UserID = 1, .IsActive = True})
                context.SubmitChanges()
            End Using
            Using context As AggregationDataContext = db.Open()
                Dim master As BPAM_CropPrice_Master = context.BPAM_CropPrice_Masters.Single()
                Assert.Equal(255.5D, master.BPAM_CropPrices.Single().Price)
                Assert.Equal(12, master.BPAM_CropPrice_Details.Single().cID)
                Assert.Equal("Barley", context.BPAM_CropPrice_Details.Single().BPAM_CropPrice_Master.CropName)
                Assert.Equal(3, context.BPAM_CropPrice_Managers.Single().TradingNameID)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub AReportSavesWithItsRestrictionsAndParameters()
        Using db As New Database()
            Using context As AggregationDataContext = db.Open()
                ' The report gets no ID, so the restriction and parameter rows take whatever key
                ' the insert gives it.
                Dim report As New Reports With {.Title = "Yield"}
                report.ReportRestrictions.Add(New ReportRestriction With {.UserRankID = 2})
                report.ReportParameters.Add(New ReportParameter With {.ParameterName = "Year", .ParameterDataType = "Int", .ParameterLength = 4})
                context.Reports.InsertOnSubmit(report)
                context.TablePrimaryColumns.InsertOnSubmit(New TablePrimaryColumn With {.TableName = "Farm", .ClientPrimaryKeyColumnName = "FarmID", .AggregationTableName = "Farm"})
                context.SubmitChanges()
            End Using
            Using context As AggregationDataContext = db.Open()
                Dim report As Reports = context.Reports.Single()
                Assert.Equal(2, report.ReportRestrictions.Single().UserRankID)
                Assert.Equal("Year", report.ReportParameters.Single().ParameterName)
                ' This navigates from the parameter to its parent, which checks the key the Add
                ' filled in.
                Assert.Equal("Yield", context.ReportParameters.Single().Reports.Title)
                Assert.Equal("FarmID", context.TablePrimaryColumns.Single().ClientPrimaryKeyColumnName)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub TheViewsReadThroughTheirTableProperties()
        Using db As New Database(), context As AggregationDataContext = db.Open()
            ' These vw_ objects are written with plain INSERTs on the created file and then read
            ' through the context's view properties. Materialising each row with Single needs
            ' every mapped column to be readable.
            context.ExecuteCommand("INSERT INTO vw_LabTest (UserID, LabTestID, TestTypeID, SampleDate, Barcode) VALUES ({0}, {1}, {2}, {3}, {4})", 1, 5, 2, #3/1/2024#, "BC5")
            context.ExecuteCommand("INSERT INTO vw_SampleTypes (SampleType) VALUES ({0})", "Soil")
            context.ExecuteCommand("INSERT INTO vw_TestTypes (Code, Test) VALUES ({0}, {1})", "S1", "Soil basic")
            context.ExecuteCommand("INSERT INTO vw_TestType_Prices (TestTypeID, DateFrom, Buy, Price) VALUES ({0}, {1}, {2}, {3})", 1, #1/1/2024#, 20.5D, 35.25D)
            context.ExecuteCommand("INSERT INTO vw_Users (UserID, Surname, TradingName) VALUES ({0}, {1}, {2})", 1, "Brown", "Brown Farming")
            context.ExecuteCommand("INSERT INTO vw_LabTest_Summary_Year (Code, AnalysisYear, Price, Buy, UserID) VALUES ({0}, {1}, {2}, {3}, {4})", "S1", 2024, 35.25D, 20.5D, 1)
            ' {0} is LabTestID 5 and {1} is one date reused for all five date columns; the other
            ' values are literals in the SQL text.
            context.ExecuteCommand("INSERT INTO vw_cumfreq2 (LabTestID, LabResultID, SampleBarCode, TradingACName, SubTradingNameAndTown, PurchaseOrderNoLab, AdviserName, AdviserEmail, LabReportNo, SamplingDate, ReceivedDate, AnalysisDate, NMSTestCode, FarmsNearestPostCode, TestTypeID, HasErrors, AdviserID, CreatedDate, BusinessLogicStatusID, BusinessLogicProcessedDate, AnalyteID, Analyte, Test, Result) " &
                                   "VALUES ({0}, 1, 'BC5', 'Brown', 'Brown York', 'PO1', 'Jo', 'jo@example.org', 'L1', {1}, {1}, {1}, 'N1', '6302', 2, 0, 2, {1}, 1, {1}, 10, 'pH', 'Soil basic', '6.2')", 5, #3/1/2024#)
            context.ExecuteCommand("INSERT INTO vw_Analytes (Analyte) VALUES ({0})", "pH")
            Assert.Equal("BC5", context.vw_LabTests.Single().Barcode)
            ' No SampleTypeID was inserted, so the 1 read back is assigned by the database to the
            ' first row. The same holds for TestTypeID and AnalyteID below.
            Assert.Equal(1, context.vw_SampleTypes.Single(Function(s) s.SampleType = "Soil").SampleTypeID)
            Assert.Equal("Soil basic", context.vw_TestTypes.Single().Test)
            Assert.Equal(1, context.vw_TestTypes.Single().TestTypeID)
            Assert.Equal(35.25D, context.vw_TestType_Prices.Single().Price)
            Assert.Equal("Brown Farming", context.vw_Users.Single().TradingName)
            Assert.Equal(2024, context.vw_LabTest_Summary_Years.Single().AnalysisYear)
            Assert.Equal("6.2", context.vw_cumfreq2s.Single().Result)
            Assert.Equal(1, context.vw_Analytes.Single(Function(a) a.Analyte = "pH").AnalyteID)
        End Using
    End Sub

    <Fact>
    Public Sub AnEditSavesAStaleCopyIsRefusedAndADeleteRemovesTheRow()
        Using db As New Database()
            Using context As AggregationDataContext = db.Open()
                context.Farms.InsertOnSubmit(New Farm With {.UserID = 1, .FarmID = 1, .FarmName = "Hillside"})
                context.Farms.InsertOnSubmit(New Farm With {.UserID = 1, .FarmID = 2, .FarmName = "Valley"})
                context.SubmitChanges()
            End Using
            ' Two contexts are open on one file, and stale loads farm 1 before the other context
            ' renames it.
            Using context As AggregationDataContext = db.Open(), stale As AggregationDataContext = db.Open()
                Dim staleFarm As Farm = stale.Farms.First(Function(f) f.FarmID = 1)
                context.Farms.Single(Function(f) f.FarmID = 1).FarmName = "Hillside East"
                context.SubmitChanges()
                staleFarm.FarmName = "Hillside West"
                ' stale's update is checked against the name it originally read. The row now holds
                ' the first edit, so LINQ to SQL raises ChangeConflictException and the stale name
                ' is not written.
                Assert.Throws(Of Data.Linq.ChangeConflictException)(Sub() stale.SubmitChanges())
                ' The other context is still usable after stale's failure, and deleting farm 2
                ' leaves a single farm.
                context.Farms.DeleteOnSubmit(context.Farms.Single(Function(f) f.FarmID = 2))
                context.SubmitChanges()
            End Using
            Using context As AggregationDataContext = db.Open()
                ' Single proves that farm 2 is gone, and the name shows that the first edit was
                ' kept while the stale one was not written.
                Assert.Equal("Hillside East", context.Farms.Single().FarmName)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub AnUnknownProcedureFailsAsSqlServerDoes()
        Using db As New Database(), context As AggregationDataContext = db.Open()
            ' ThrowsAny accepts any DbException subtype. The message must match SQL Server's exact
            ' wording, with the schema-qualified name and no brackets.
            Dim failure As Exception = Assert.ThrowsAny(Of Data.Common.DbException)(Sub() context.ExecuteCommand("EXEC [dbo].[sp_Missing] @UserID = {0}", 1))
            Assert.Equal("Could not find stored procedure 'dbo.sp_Missing'.", failure.Message)
        End Using
    End Sub

End Class
