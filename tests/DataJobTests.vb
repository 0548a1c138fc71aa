Public Class DataJobTests

    <Fact>
    Public Sub CreateDatabaseMakesEveryTableOfTheMapping()
        Using db As New Database(), context As AggregationDataContext = db.Open()
            For Each table In context.Mapping.GetTables()
                Assert.Empty(context.GetTable(table.RowType.Type).Cast(Of Object)())
            Next
        End Using
    End Sub

    <Fact>
    Public Sub AnAdviserSavesWithItsContactCommentsAndRecommendations()
        Using db As New Database()
            Using context As AggregationDataContext = db.Open()
                Dim adviser As New Adviser With {.UserID = 1, .AdviserID = 2, .LoginName = "jo", .Password = New Data.Linq.Binary({1}), .Licence = New Data.Linq.Binary({2}),
                    .Contact = New Contact With {.UserID = 1, .ContactID = 3, .Surname = "Smith"}}
                adviser.AdviserComments.Add(New AdviserComment With {.CentralAdviserCommentID = 1, .AdviserCommentID = 1, .AdviserCommentName = "soil", .Category = "S", .Comment = "acid"})
                adviser.AdviserEvaluations.Add(New AdviserEvaluation With {.AdviserEvaluationID = 1, .EvaluationID = 5})
                adviser.AdviserEvaluationModelParameters.Add(New AdviserEvaluationModelParameter With {.AdviserEvaluationModelParameterID = 1, .EvaluationModelParameterID = 6})
                adviser.AdviserFPD_Blends.Add(New AdviserFPD_Blend With {.AdviserFPD_BlendID = 1, .FPDBlendID = 7})
                adviser.AdviserRecommendations.Add(New AdviserRecommendation With {.AdviserRecommendationID = 1, .RecommendationID = 8})
                adviser.Recommendations.Add(New Recommendation With {.RecommendationID = 8, .RecommendationName = "wheat"})
                adviser.AdviserLocations.Add(New AdviserLocation With {.AdviserLocationID = 9})
                Dim timing As New TimingComment With {.UserID = 1, .TimingCommentID = 4, .AdviserID = 2, .Abbreviation = "PRE", .TimingCommentName = "Pre-sowing"}
                timing.AdviserTimingComments.Add(New AdviserTimingComment With {.AdviserTimingCommentID = 1})
                context.Advisers.InsertOnSubmit(adviser)
                context.TimingComments.InsertOnSubmit(timing)
                context.AdviserApplicationComments.InsertOnSubmit(New AdviserApplicationComment With {.UserID = 1, .AdviserApplicationCommentID = 1, .ApplicationCommentID = 3})
                context.SubmitChanges()
            End Using
            Using context As AggregationDataContext = db.Open()
                Dim adviser As Adviser = context.Advisers.Single()
                Assert.Equal("Smith", adviser.Contact.Surname)
                Assert.Equal("acid", adviser.AdviserComments.Single().Comment)
                Assert.Equal(5, adviser.AdviserEvaluations.Single().EvaluationID)
                Assert.Equal(6, adviser.AdviserEvaluationModelParameters.Single().EvaluationModelParameterID)
                Assert.Equal(7, adviser.AdviserFPD_Blends.Single().FPDBlendID)
                Assert.Equal(8, adviser.AdviserRecommendations.Single().RecommendationID)
                Assert.Equal("wheat", adviser.Recommendations.Single().RecommendationName)
                Assert.Equal(9, adviser.AdviserLocations.Single().AdviserLocationID)
                Assert.Same(adviser, adviser.AdviserLocations.Single().Adviser)
                Assert.Equal("Pre-sowing", context.AdviserTimingComments.Single().TimingComment.TimingCommentName)
                Assert.Equal(3, context.AdviserApplicationComments.Single().ApplicationCommentID)
            End Using
        End Using
    End Sub

End Class
