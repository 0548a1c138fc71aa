''' <summary>
''' Calls the context's stored procedure methods on a database seeded through mapped entities, and
''' checks the rows, counts, output messages and return codes they give. Each test inserts a small
''' object graph and calls SubmitChanges, and only then runs the procedure, which must see the
''' submitted rows. NewSection and NewLabTest build the shared fixtures, and SeedExport seeds both
''' export tests alike. Tests that reopen a context after a call read what the procedure wrote, not
''' entities the first context still holds. Lookup rows in vw_TestTypes and vw_Analytes are written
''' with ExecuteCommand after the entity submit.
''' </summary>
Public Class ProcedureTests

    ''' <summary>A paddock section in its management zone, paddock and farm, whose contact's company is the trading name.</summary>
    Private Shared Function NewSection(ByVal id As Integer, ByVal paddock As String, ByVal farm As String, ByVal company As String) As PaddockSection
        Dim zone As New ManagementZone With {.ManagementZoneID = id, .ManagementZoneName = "Z" & id}
        Dim section As New PaddockSection With {.PaddockSectionID = id, .PaddockSectionName = "S" & id}
        ' The zone, paddock and farm are linked into one graph, and the tests rely on it:
        ' inserting an object that refers to the section brings in the rest.
        zone.PaddockSections.Add(section)
        ' One id keys the zone, section, paddock, farm and contact, so NewSection(3, ...) is
        ' paddock 3 to the procedures; two sections in one test need different ids, as SeedExport
        ' uses 3 and 4.
        Dim owner As New Farm With {.UserID = 1, .FarmID = id, .FarmName = farm, .Contact = New Contact With {.UserID = 1, .ContactID = id, .Surname = "Owner", .Company = company}}
        owner.Paddocks.Add(New Paddock With {.PaddockID = id, .PaddockName = paddock})
        owner.Paddocks.Single().ManagementZones.Add(zone)
        Return section
    End Function

    ''' <summary>
    ''' Refs follow the id, so id 5 gives report "R5" and bag "B5"; every test belongs to user 1.
    ''' </summary>
    Private Shared Function NewLabTest(ByVal id As Integer, ByVal barcode As String, ByVal sampled As Date) As LabTest
        Return New LabTest With {.UserID = 1, .LabTestID = id, .Barcode = barcode, .ReportRef = "R" & id, .SampleBagRef = "B" & id, .SampleDate = sampled}
    End Function

    <Fact>
    Public Sub ChangeOwnerMovesAClientFileToTheNewUser()
        Using db As New Database()
            Using context As AggregationDataContext = db.Open()
                ' User 1's file north.bpm has farm g1 with pad 3; a second farm, g2 of south.bpm,
                ' must stay with user 1.
                context.BPAM_ids.InsertOnSubmit(New BPAM_id With {.UserID = 1, .ClientFileName = "north.bpm", .ID = 1})
                context.BPAM_Farms.InsertOnSubmit(New BPAM_Farm With {.UserID = 1, .ClientFileName = "north.bpm", .ClientFileNameGUID = "g1", .farmID = 1})
                context.BPAM_PadMasters.InsertOnSubmit(New BPAM_PadMaster With {.UserID = 1, .ClientFileNameGUID = "g1", .pad_Number = 3})
                context.BPAM_Farms.InsertOnSubmit(New BPAM_Farm With {.UserID = 1, .ClientFileName = "south.bpm", .ClientFileNameGUID = "g2", .farmID = 1})
                context.SubmitChanges()
                ' Zero is the success code; the new owner goes in as the string "2".
                Assert.Equal(0, context.SP_BPAM_ChangeOwner("north.bpm", "g1", "2"))
            End Using
            Using context As AggregationDataContext = db.Open()
                Assert.Equal(2, context.BPAM_ids.Single().UserID)
                Assert.Equal(2, context.BPAM_Farms.Single(Function(f) f.ClientFileNameGUID = "g1").UserID)
                ' Only rows of the named file's guid change owner.
                Assert.Equal(1, context.BPAM_Farms.Single(Function(f) f.ClientFileNameGUID = "g2").UserID)
                Assert.Equal(2, context.BPAM_PadMasters.Single().UserID)
                Dim record As BPAM_ClientFileChangeOwner = context.BPAM_ClientFileChangeOwners.Single()
                ' One audit row records the new user and guid and marks the request processed and
                ' successful.
                Assert.Equal({"2", "g1", "True", "True"}, {CStr(record.UserID), record.ClientFileNameGUID, CStr(record.IsProcessed), CStr(record.IsSuccessful)})
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ProductionReportListsThePaddockSplitsSownWithinTheDates()
        Using db As New Database(), context As AggregationDataContext = db.Open()
            context.BPAM_ids.InsertOnSubmit(New BPAM_id With {.UserID = 1, .ClientFileName = "north.bpm", .ID = 1, .BusName = "North Pty", .Town = "York", .State = "WA"})
            context.BPAM_PadMasters.InsertOnSubmit(New BPAM_PadMaster With {.UserID = 1, .ClientFileNameGUID = "g1", .pad_Number = 3, .pad_Name = "Creek"})
            Dim barley As New BPAM_CropPrice_Master With {.CropName = "Barley"}
            barley.BPAM_CropPrice_Details.Add(New BPAM_CropPrice_Detail With {.ClientFileNameGUID = "g1", .cID = 12})
            context.BPAM_CropPrice_Masters.InsertOnSubmit(barley)
            ' Only the first usage is both user 1's and sown inside the range; the second is a
            ' year early and the third is user 9's.
            For Each usage In {New With {.User = 1, .Sown = #5/1/2024#}, New With {.User = 1, .Sown = #5/1/2023#}, New With {.User = 9, .Sown = #5/1/2024#}}
                context.BPAM_pUsages.InsertOnSubmit(New BPAM_pUsage With {.UserID = usage.User, .ClientFileName = "north.bpm", .ClientFileNameGUID = "g1", .ID = 1, .Pad_Number = 3, .Year = 2024,
                    .split = 1, .CropID = 12, .VarID = 5, .code = "BAR", .area = 10, .Y1 = 2.5, .Y2 = 3, .Y3 = 4, .sowDate = usage.Sown, .hDate = #11/30/2024#})
            Next
            context.SubmitChanges()
            ' Users come as a comma-separated list and the last two filters are left empty; Single
            ' proves the other usages are excluded.
            Dim row = context.SP_RPT_ZalsaBex_ProdForSplitPadAct(#1/1/2024#, #12/31/2024#, "1, 4", Nothing, Nothing).Single()
            ' Crop comes through detail cID 12 and guid g1 matching CropID 12; trading name, town
            ' and state come from the BPAM_id row, and paddock from pad 3's name.
            Assert.Equal({"2024", "Barley", "5", "BAR", "North Pty", "York", "WA", "Creek"}, {row.CropCycle, row.Crop, row.Variety, row.VarCode, row.TradingName, row.Town, row.State, row.Paddock})
            Assert.Equal(#5/1/2024#, row.SowingDate.Value)
            ' With 10 ha, Y1 2.5 gives 2500 kg/ha and 25 t expected, Y2 3 gives 3000 kg/ha and 30
            ' t target, and Y3 4 gives 40 t potential.
            Assert.Equal({10, 2.5, 2500, 3000, 25, 30, 40, 30}, {row.ha, row.thaExpected, row.kghaExpected, row.kghaTarget, row.tonnesExpected, row.tonnesTarget, row.TExpectedPotential, row.TExpectedTarget})
        End Using
    End Sub

    <Fact>
    Public Sub CropPriceUpdateListGivesEveryCropOfTheTradingNameAnActivePrice()
        Using db As New Database()
            Using context As AggregationDataContext = db.Open()
                ' Trading name 3 has Wheat with an active price and Oats with none; Canola belongs
                ' to trading name 4.
                Dim priced As New BPAM_CropPrice_Master With {.CropName = "Wheat", .TradingNameID = 3}
                priced.BPAM_CropPrices.Add(New BPAM_CropPrice With {.Price = 300, .IsActive = True})
                context.BPAM_CropPrice_Masters.InsertOnSubmit(priced)
                context.BPAM_CropPrice_Masters.InsertOnSubmit(New BPAM_CropPrice_Master With {.CropName = "Oats", .TradingNameID = 3})
                context.BPAM_CropPrice_Masters.InsertOnSubmit(New BPAM_CropPrice_Master With {.CropName = "Canola", .TradingNameID = 4})
                context.SubmitChanges()
                ' Arguments are the trading name and the user recorded as modifier.
                Assert.Equal(0, context.CropPrice_UpdateList(3, 7))
            End Using
            Using context As AggregationDataContext = db.Open()
                Assert.Equal(300D, context.BPAM_CropPrices.Single(Function(p) p.BPAM_CropPrice_Master.CropName = "Wheat").Price)
                Dim added As BPAM_CropPrice = context.BPAM_CropPrices.Single(Function(p) p.BPAM_CropPrice_Master.CropName = "Oats")
                ' Oats gains a zero price stamped with user 7, while Wheat keeps its 300.
                Assert.Equal({0D, 7D}, {added.Price, CDec(added.ModifiedByUserID)})
                Assert.True(added.IsActive)
                ' Crops of other trading names get no price.
                Assert.Empty(context.BPAM_CropPrice_Masters.Single(Function(m) m.CropName = "Canola").BPAM_CropPrices)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub IsValidColumnTellsWhetherTheTableHasTheColumn()
        Using db As New Database(), context As AggregationDataContext = db.Open()
            ' FarmName is a Farm column; PaddockName is not, though Paddock has it.
            Assert.True(context.isValidColumn("Farm", "FarmName"))
            Assert.False(context.isValidColumn("Farm", "PaddockName"))
        End Using
    End Sub

    <Fact>
    Public Sub RecommendedRatesComeAsXmlPerBlendOfTheEvaluation()
        Using db As New Database(), context As AggregationDataContext = db.Open()
            Dim blend As New RecommendationBlend With {.UserID = 1, .RecommendationBlendID = 7}
            ' Blend 7 rates evaluation 4 at 80, selected, and evaluation 5 at 60.
            blend.RecommendationBlendRates.Add(New RecommendationBlendRate With {.RecommendationBlendRateID = 1, .RecommendationEvaluationID = 4, .Rate = 80, .Selected = True})
            blend.RecommendationBlendRates.Add(New RecommendationBlendRate With {.RecommendationBlendRateID = 2, .RecommendationEvaluationID = 5, .Rate = 60})
            context.RecommendationBlends.InsertOnSubmit(blend)
            context.SubmitChanges()
            ' Asked for evaluation 4 and user 1, the row for blend 7 carries the blend id as its
            ' EventID.
            Dim row = context.getRecommendedRatesXMLForSST(4, 1).Where(Function(r) r.EventID = "7").Single()
            ' Only the evaluation 4 rate appears, written with one decimal and Selected as 1.
            Assert.Equal("<Rates><Rate Value=""80.0"" Selected=""1""/></Rates>", row.RecoXML)
            ' User 2 owns no blend, so nothing comes back.
            Assert.Empty(context.getRecommendedRatesXMLForSST(4, 2))
        End Using
    End Sub

    <Fact>
    Public Sub PurchaseOrderStatusCountsOrderedAndFilledSamples()
        Using db As New Database(), context As AggregationDataContext = db.Open()
            ' Only barcode A1 has a lab test, so of PO1's two samples, A1 and A2, one is filled.
            context.LabTests.InsertOnSubmit(NewLabTest(1, "A1", #3/1/2024#))
            context.LabTestPreloggeds.InsertOnSubmit(New LabTestPrelogged With {.UserID = 1, .LabTestPreloggedID = 1, .Barcode = "A1", .PurchaseOrderNo = "PO1", .DateCreated = #2/2/2024#})
            context.LabTestPreloggeds.InsertOnSubmit(New LabTestPrelogged With {.UserID = 1, .LabTestPreloggedID = 2, .Barcode = "A2", .PurchaseOrderNo = "PO1", .DateCreated = #2/1/2024#})
            context.LabTestPreloggeds.InsertOnSubmit(New LabTestPrelogged With {.UserID = 1, .LabTestPreloggedID = 3, .Barcode = "A3", .PurchaseOrderNo = "PO2", .DateCreated = #2/3/2024#})
            context.SubmitChanges()
            Dim all = context.SP_PO_List_Status(Nothing, 1).ToList()
            Dim first = all.Single(Function(r) r.PurchaseOrderNo = "PO1")
            Assert.Equal({2, 1}, {first.OrderQty.Value, first.FillQty})
            ' The order date is the earlier creation date of PO1's two samples.
            Assert.Equal(#2/1/2024#, first.poDate.Value)
            Assert.Equal(2, all.Count)
            ' Named alone, PO2's one sample has no lab test, so its fill is zero.
            Assert.Equal(0, context.SP_PO_List_Status("PO2", 1).Single().FillQty)
        End Using
    End Sub

    <Fact>
    Public Sub LabTestListShowsEachReceivedSampleWithItsPaddockAndCounts()
        Using db As New Database(), context As AggregationDataContext = db.Open()
            Dim place As PaddockSection = NewSection(3, "North", "Hillside", "Brown Farming")
            Dim received As LabTest = NewLabTest(1, "A1", #3/1/2024#)
            ' Test type 2 and an analysis date feed the description and status checked below, and
            ' one evaluation gives RecoCount 1.
            received.TestTypeID = 2
            received.AnalysisDate = #3/9/2024#
            received.RecommendationEvaluations.Add(New RecommendationEvaluation With {.RecommendationEvaluationID = 1})
            context.LabTests.InsertOnSubmit(received)
            ' This sample shares barcode A1 with the lab test, names prelogged 1 as parent and
            ' lies on paddock 3 through its section.
            Dim sample As New LabTestPrelogged With {.UserID = 1, .LabTestPreloggedID = 2, .Barcode = "A1", .ParentLabTestPreloggedID = 1, .Product = "SOIL", .PaddockSection = place}
            sample.LabTestPreloggedPaddocks.Add(New LabTestPreloggedPaddock With {.LabTestPreloggedPaddockID = 1, .PaddockID = 3})
            ' Two paddock links make Association 2.
            sample.LabTestPreloggedPaddocks.Add(New LabTestPreloggedPaddock With {.LabTestPreloggedPaddockID = 2, .PaddockID = 4})
            context.LabTestPreloggeds.InsertOnSubmit(sample)
            ' The parent's barcode P1 shows as Parent; it has no lab test, and Single below
            ' expects only the received sample.
            context.LabTestPreloggeds.InsertOnSubmit(New LabTestPrelogged With {.UserID = 1, .LabTestPreloggedID = 1, .Barcode = "P1"})
            context.SubmitChanges()
            ' The test type lookup is a view row written directly after the entity submit; its
            ' code S1 becomes Description.
            context.ExecuteCommand("INSERT INTO vw_TestTypes (TestTypeID, Code) VALUES ({0}, {1})", 2, "S1")
            Dim row = context.SP_Labtest_List(1).Single()
            Assert.Equal({"A1", "SOIL", "North", "Hillside", "Brown Farming", "S1", "Completed", "P1"}, {row.Barcode, row.Product, row.PaddockName, row.FarmName, row.TradingName, row.Description, row.Status, row.Parent})
            Assert.Equal({2, 1, 1, 2}, {row.LabTestPreloggedID.Value, row.LabTestID, row.RecoCount.Value, row.Association.Value})
            Assert.Equal(#3/1/2024#, row.SampleDate)
        End Using
    End Sub

    <Fact>
    Public Sub RecommendationListShowsTheAdviserAndTheFirstEvaluation()
        Using db As New Database(), context As AggregationDataContext = db.Open()
            ' The adviser name joins the contact's first name and surname with a space.
            Dim adviser As New Adviser With {.UserID = 1, .AdviserID = 2, .LoginName = "jo", .Password = New Data.Linq.Binary({1}), .Licence = New Data.Linq.Binary({2}),
                .Contact = New Contact With {.UserID = 1, .ContactID = 90, .FirstName = "Jo", .Surname = "Smith"}}
            Dim recommendation As New Recommendation With {.RecommendationID = 8, .RecommendationName = "Canola", .DateCreated = #4/1/2024#}
            adviser.Recommendations.Add(recommendation)
            recommendation.RecommendationEvaluations.Add(New RecommendationEvaluation With {.RecommendationEvaluationID = 1, .Sequence = 2, .EvaluationID = 44})
            ' Added second but with Sequence 1, this evaluation supplies the listed id 33, barcode
            ' A5 and paddock 3, so the first evaluation is chosen by Sequence.
            recommendation.RecommendationEvaluations.Add(New RecommendationEvaluation With {.RecommendationEvaluationID = 2, .Sequence = 1, .EvaluationID = 33, .LabTest = NewLabTest(5, "A5", #3/1/2024#), .PaddockSection = NewSection(3, "North", "Hillside", "Brown Farming")})
            context.Advisers.InsertOnSubmit(adviser)
            context.SubmitChanges()
            Dim row = context.SP_Recommendation_List(1).Single()
            Assert.Equal({"Canola", "Jo Smith", "Brown Farming", "Hillside", "North", "33", "A5"}, {row.RecommendationName, row.AdviserName, row.TradingName, row.Farm, row.Paddock, row.Evaluation, row.Barcode})
            Assert.Equal({8, 2}, {row.RecommendationID, row.AdviserID})
            Assert.Equal(#4/1/2024#, row.DateCreated.Value)
        End Using
    End Sub

    <Fact>
    Public Sub PurchaseOrderItemsShowEachSampleReceivedOrPending()
        Using db As New Database(), context As AggregationDataContext = db.Open()
            context.LabTests.InsertOnSubmit(NewLabTest(5, "A1", #3/1/2024#))
            ' No lab test has barcode P1, so this sample is pending; its evaluation 33 and section
            ' 3 fill the name, paddock, farm and trading columns.
            context.LabTestPreloggeds.InsertOnSubmit(New LabTestPrelogged With {.UserID = 1, .LabTestPreloggedID = 1, .Barcode = "P1", .EvaluationID = 33, .PaddockSection = NewSection(3, "North", "Hillside", "Brown Farming")})
            ' Barcode A1 matches lab test 5, so this child of prelogged 1 is received and shows P1
            ' as its parent barcode.
            context.LabTestPreloggeds.InsertOnSubmit(New LabTestPrelogged With {.UserID = 1, .LabTestPreloggedID = 2, .Barcode = "A1", .ParentLabTestPreloggedID = 1})
            context.SubmitChanges()
            Dim rows = context.SP_WC_POItems(1).ToList()
            Dim pending = rows.Single(Function(r) r.LabTestPreloggedID = 1)
            Assert.Equal({"Pending", "33", "North", "Hillside", "Brown Farming"}, {pending.Status, pending.EvaluationName, pending.Paddock, pending.Farm, pending.TradingName})
            Assert.Equal(3, pending.PaddockID)
            Assert.Null(pending.LabTestID)
            Dim received = rows.Single(Function(r) r.LabTestPreloggedID = 2)
            Assert.Equal({"Received", "P1"}, {received.Status, received.ParentBarcode})
            Assert.Equal(5, received.LabTestID)
        End Using
    End Sub

    <Fact>
    Public Sub CornerPostGivesTheNextIdOfTheUserInTheNamedTable()
        Using db As New Database(), context As AggregationDataContext = db.Open()
            ' User 1 has farms 3 and 5; user 2's farm 9 is larger but must not count.
            For Each farm In {New With {.User = 1, .ID = 3}, New With {.User = 1, .ID = 5}, New With {.User = 2, .ID = 9}}
                context.Farms.InsertOnSubmit(New Farm With {.UserID = farm.User, .FarmID = farm.ID, .FarmName = "F" & farm.ID})
            Next
            context.SubmitChanges()
            ' The next id for user 1 is its highest, 5, plus one.
            Assert.Equal(6, context.SP_CornerPost_GetID_ByTable("Farm", "FarmID", 1).Single().Column1)
            ' User 3 has no farms, so the first id is 1.
            Assert.Equal(1, context.SP_CornerPost_GetID_ByTable("Farm", "FarmID", 3).Single().Column1)
        End Using
    End Sub

    <Fact>
    Public Sub UniqueIdGivesTheNextIdOfTheUserInTheNamedTable()
        Using db As New Database(), context As AggregationDataContext = db.Open()
            context.Paddocks.InsertOnSubmit(New Paddock With {.UserID = 1, .PaddockID = 4, .FarmID = 1, .PaddockName = "North"})
            context.SubmitChanges()
            ' Paddock 4 is user 1's highest, so the next is 5.
            Assert.Equal(5, context.getUniqueIDByTable("Paddock", "PaddockID", 1).Single().Column1)
        End Using
    End Sub

    <Fact>
    Public Sub ApplicationCommentDefaultsAddTheCommentsTheBlendsUse()
        Using db As New Database(), context As AggregationDataContext = db.Open()
            context.Advisers.InsertOnSubmit(New Adviser With {.UserID = 1, .AdviserID = 2, .LoginName = "jo", .Password = New Data.Linq.Binary({1}), .Licence = New Data.Linq.Binary({2})})
            For Each comment In {3, 4, 3}
                ' Keys stay unique though comment 3 repeats: the adviser is already pending, so
                ' the ids are 3*10+1 = 31, 4*10+2 = 42 and 3*10+3 = 33.
                context.RecommendationBlends.InsertOnSubmit(New RecommendationBlend With {.UserID = 1, .RecommendationBlendID = comment * 10 + context.GetChangeSet().Inserts.Count, .ApplicationCommentID = comment})
            Next
            ' Comment 4 is already the adviser's, as row 6.
            context.AdviserApplicationComments.InsertOnSubmit(New AdviserApplicationComment With {.UserID = 1, .AdviserApplicationCommentID = 6, .ApplicationCommentID = 4})
            context.SubmitChanges()
            ' Preset so the Null check shows the procedure clears the message on success.
            Dim message As String = "unchanged"
            Assert.Equal(0, context.sp_ApplicationComment_DefaultComments(2, 1, message))
            Assert.Null(message)
            Dim added As AdviserApplicationComment = context.AdviserApplicationComments.Single(Function(c) c.ApplicationCommentID = 3)
            ' The new link takes the next id after 6.
            Assert.Equal(7, added.AdviserApplicationCommentID)
            ' Comment 3 is added once though two blends use it, and comment 4 is not added again.
            Assert.Equal(2, context.AdviserApplicationComments.Count())
        End Using
    End Sub

    <Fact>
    Public Sub TimingCommentDefaultsLinkTheAdvisersCommentsThatHaveNone()
        Using db As New Database(), context As AggregationDataContext = db.Open()
            context.Advisers.InsertOnSubmit(New Adviser With {.UserID = 1, .AdviserID = 2, .LoginName = "jo", .Password = New Data.Linq.Binary({1}), .Licence = New Data.Linq.Binary({2})})
            For Each id In {4, 5}
                context.TimingComments.InsertOnSubmit(New TimingComment With {.UserID = 1, .TimingCommentID = id, .AdviserID = 2, .Abbreviation = "T" & id, .TimingCommentName = "Timing " & id})
            Next
            ' Comment 6 belongs to adviser 3 and must not be linked.
            context.TimingComments.InsertOnSubmit(New TimingComment With {.UserID = 1, .TimingCommentID = 6, .AdviserID = 3, .Abbreviation = "T6", .TimingCommentName = "Other adviser"})
            ' Comment 5 is already linked, as row 1.
            context.AdviserTimingComments.InsertOnSubmit(New AdviserTimingComment With {.UserID = 1, .AdviserTimingCommentID = 1, .TimingCommentID = 5})
            context.SubmitChanges()
            Dim message As String = Nothing
            Assert.Equal(0, context.sp_TimingComment_DefaultComments(2, 1, message))
            ' The missing comment 4 gets the next id, 2.
            Assert.Equal(2, context.AdviserTimingComments.Single(Function(c) c.TimingCommentID = 4).AdviserTimingCommentID)
            ' The linked comments are exactly 4 and 5, each once.
            Assert.Equal({4, 5}, context.AdviserTimingComments.Select(Function(c) c.TimingCommentID).OrderBy(Function(i) i))
        End Using
    End Sub

    ''' <summary>Lab tests on paddock 3 (one sampled out of the dates) and on paddock 4, with an evaluation of test 1.</summary>
    Private Shared Sub SeedExport(ByVal context As AggregationDataContext)
        ' Group 1, active with search key "1-1", holds tests 1 and 2.
        Dim group As New LabTestGroup With {.UserID = 1, .LabTestGroupID = 1, .ReportRef = "G1", .SearchKey = "1-1", .IsActive = True}
        ' Test 1 lies on paddock 3 and test 2 on paddock 4, both sampled the same day.
        For Each item In {New With {.ID = 1, .Place = NewSection(3, "North", "Hillside", "Brown"), .Sampled = #3/1/2024#},
                          New With {.ID = 2, .Place = NewSection(4, "South", "Valley", "Grey"), .Sampled = #3/1/2024#}}
            Dim labTest As LabTest = NewLabTest(item.ID, "A" & item.ID, item.Sampled)
            labTest.PaddockSection = item.Place
            group.LabTests.Add(labTest)
            ' Analyte row ids are the test id times ten, plus one for the second, so test 1 has 10
            ' and 11 and test 2 has 20 and 21.
            labTest.LabTestAnalytes.Add(New LabTestAnalyte With {.LabTestAnalyteID = item.ID * 10, .AnalyteID = 10, .ResultValue = 6.2})
            labTest.LabTestAnalytes.Add(New LabTestAnalyte With {.LabTestAnalyteID = item.ID * 10 + 1, .AnalyteID = 11, .ResultValue = 14})
        Next
        ' Test 3 is on paddock 3 by id alone, since section 3 arrives with the group; it is
        ' sampled months later, has no group, and its analyte 10 has no result.
        Dim late As LabTest = NewLabTest(3, "A3", #7/1/2024#)
        late.PaddockSectionID = 3
        late.LabTestAnalytes.Add(New LabTestAnalyte With {.LabTestAnalyteID = 30, .AnalyteID = 10})
        ' Only test 1 is evaluated: evaluation 33 gives amounts for analyte 10.
        Dim evaluation As New RecommendationEvaluation With {.UserID = 1, .RecommendationEvaluationID = 1, .EvaluationID = 33, .LabTest = group.LabTests.First()}
        evaluation.RecommendationEvaluationAnalytes.Add(New RecommendationEvaluationAnalyte With {.RecommendationEvaluationAnalyteID = 1, .AnalyteID = 10, .ActualApplyAmount = 40.5, .AdjustedApplyAmount = 35})
        context.LabTestGroups.InsertOnSubmit(group)
        context.LabTests.InsertOnSubmit(late)
        context.RecommendationEvaluations.InsertOnSubmit(evaluation)
        context.SubmitChanges()
        ' Analyte names go into the view only after the entities are submitted.
        context.ExecuteCommand("INSERT INTO vw_Analytes (AnalyteID, Analyte) VALUES ({0}, {1})", 10, "pH")
        context.ExecuteCommand("INSERT INTO vw_Analytes (AnalyteID, Analyte) VALUES ({0}, {1})", 11, "Nitrate")
    End Sub

    <Fact>
    Public Sub ExportToExcelListsTheAnalytesOfTheTestsOnThePaddocksWithinTheDates()
        Using db As New Database(), context As AggregationDataContext = db.Open()
            SeedExport(context)
            ' The list "3, 9" drops test 2 on paddock 4, and test 3 falls after the end date,
            ' which equals test 1's sampling day; ordering by analyte id puts pH first.
            Dim rows = context.SP_ExportToExcel_Results(1, "2024-01-01", "2024-03-01", "3, 9").OrderBy(Function(r) r.AnalyteID).ToList()
            Assert.Equal({"pH", "Nitrate"}, rows.Select(Function(r) r.Analyte))
            ' Both rows belong to test 1 on paddock 3 in group 1.
            Assert.All(rows, Sub(r) Assert.Equal({1, 3, 1}, {r.LabTestID.Value, r.PaddockID.Value, r.LabTestGroupID}))
            Assert.Equal({6.2, 40.5, 35}, {rows(0).AnalyteResult.Value, rows(0).ActualApplyAmount.Value, rows(0).AdjustedApplyAmount.Value})
            ' Nitrate has no evaluation amounts, so its applied amount is null.
            Assert.Null(rows(1).ActualApplyAmount)
            Assert.Equal({"A1", "1-1", "True"}, {rows(0).Barcode, rows(0).SearchKey, CStr(rows(0).IsActive)})
        End Using
    End Sub

    <Fact>
    Public Sub ExportToExcel2KeepsTheNamedAnalytesWithTheEvaluationsWholeAmounts()
        Using db As New Database(), context As AggregationDataContext = db.Open()
            SeedExport(context)
            ' The filters are user 1, a year-long range, paddock 3, analyte 10 and evaluation 33.
            Dim row = context.SP_ExportToExcel_Results2(1, "2024-01-01", "2024-12-31", "3", "10", 33).Single(Function(r) r.LabTestID = 1)
            ' The evaluation amount 40.5 comes back as 40.
            Assert.Equal({"pH", "40", "35"}, {row.Analyte, CStr(row.ActualApplyAmount), CStr(row.AdjustedApplyAmount)})
            ' Only tests 1 and 3 have analyte 10 on paddock 3, and two rows come back.
            Assert.Equal(2, context.SP_ExportToExcel_Results2(1, "2024-01-01", "2024-12-31", "3", "10", 33).Count())
            ' With evaluation 44 no amounts match, but test 1's row still appears, with a null
            ' amount.
            Assert.Null(context.SP_ExportToExcel_Results2(1, "2024-01-01", "2024-12-31", "3", "10", 44).Single(Function(r) r.LabTestID = 1).ActualApplyAmount)
        End Using
    End Sub

    <Fact>
    Public Sub ProceduresRefuseWhatTheUserDoesNotHave()
        Using db As New Database(), context As AggregationDataContext = db.Open()
            ' No adviser is inserted, so both default procedures meet an adviser 2 that does not
            ' exist.
            context.TimingComments.InsertOnSubmit(New TimingComment With {.UserID = 1, .TimingCommentID = 4, .AdviserID = 2, .Abbreviation = "T4", .TimingCommentName = "Timing"})
            context.RecommendationBlends.InsertOnSubmit(New RecommendationBlend With {.UserID = 1, .RecommendationBlendID = 1, .ApplicationCommentID = 3})
            context.Farms.InsertOnSubmit(New Farm With {.UserID = 1, .FarmID = 1, .FarmName = "Hillside"})
            context.SubmitChanges()
            Dim message As String = Nothing
            ' Failure returns 1 with the reason in the output message.
            Assert.Equal(1, context.sp_ApplicationComment_DefaultComments(2, 1, message))
            Assert.Equal("Adviser not found", message)
            ' Reset so the next check reads only this call's message.
            message = Nothing
            Assert.Equal(1, context.sp_TimingComment_DefaultComments(2, 1, message))
            Assert.Equal("Adviser not found", message)
            Assert.Empty(context.AdviserApplicationComments)
            Assert.Empty(context.AdviserTimingComments)
            ' An unknown guid fails with 1 and still leaves an audit row, marked unsuccessful.
            Assert.Equal(1, context.SP_BPAM_ChangeOwner("north.bpm", "no-such-guid", "2"))
            Assert.Equal(False, context.BPAM_ClientFileChangeOwners.Single().IsSuccessful)
            ' A table name carrying a second statement must raise a DbException instead of running
            ' it.
            Assert.ThrowsAny(Of Data.Common.DbException)(Sub() context.SP_CornerPost_GetID_ByTable("Farm]; DROP TABLE [Farm", "FarmID", 1).ToList())
            ' The same holds for a column name carrying a delete.
            Assert.ThrowsAny(Of Data.Common.DbException)(Sub() context.SP_CornerPost_GetID_ByTable("Farm", "FarmID]) FROM Farm; DELETE FROM [Farm", 1).ToList())
            ' The Farm row and its name survive both calls.
            Assert.Equal("Hillside", context.Farms.Single().FarmName)
        End Using
    End Sub

End Class
