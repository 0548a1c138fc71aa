-- Stand-in for SQL Server: SQLite bodies of the Aggregation database's procedures and
-- functions, run by the stand-in (Procedures.vb). A block starts "--- Name @Param ..."; its
-- statements end in ";". A statement whose columns are all named "@..." sets those variables;
-- {@table} and {@table.@column} are a table and column named by an argument, checked against
-- the schema. A block called as [Name](...) stands in the place of that call.

--- SectionPaddock
-- The paddock, farm and trading name (the Company of the farm's contact) of every paddock section.
SELECT s.UserID, s.PaddockSectionID, p.PaddockID, p.PaddockName, f.FarmName, c.Company AS TradingName
FROM PaddockSection s
LEFT JOIN ManagementZone z ON z.UserID = s.UserID AND z.ManagementZoneID = s.ManagementZoneID
LEFT JOIN Paddock p ON p.UserID = z.UserID AND p.PaddockID = z.PaddockID
LEFT JOIN Farm f ON f.UserID = p.UserID AND f.FarmID = p.FarmID
LEFT JOIN Contact c ON c.UserID = f.UserID AND c.ContactID = f.ContactID;

--- InList @list @value
-- 1 when the comma list holds the whole number.
SELECT (',' || REPLACE(@list, ' ', '') || ',') LIKE ('%,' || @value || ',%');

--- SP_BPAM_ChangeOwner
SELECT (SELECT UserID FROM (SELECT UserID, ClientFileNameGUID FROM BPAM_Farms UNION ALL SELECT UserID, ClientFileNameGUID FROM BPAM_PadMaster
        UNION ALL SELECT UserID, ClientFileNameGUID FROM BPAM_PadMaps UNION ALL SELECT UserID, ClientFileNameGUID FROM BPAM_FarmMaps
        UNION ALL SELECT UserID, ClientFileNameGUID FROM BPAM_pUsage UNION ALL SELECT UserID, ClientFileNameGUID FROM BPAM_Fertilisers
        UNION ALL SELECT UserID, ClientFileNameGUID FROM BPAM_ChemMix UNION ALL SELECT UserID, ClientFileNameGUID FROM BPAM_DiaryMedia
        UNION ALL SELECT UserID, ClientFileNameGUID FROM BPAM_LabTest UNION ALL SELECT UserID, ClientFileNameGUID FROM BPAM_LabTestAnalyte
        UNION ALL SELECT UserID, ClientFileNameGUID FROM BPAM_RepExtensionFiles) WHERE ClientFileNameGUID = @ClientFileGUID LIMIT 1) AS [@OldUserID];
SELECT CASE WHEN @OldUserID IS NULL THEN 1 ELSE 0 END AS [@RETURN_VALUE];
UPDATE BPAM_id SET UserID = @NewUserID WHERE ClientFileName = @ClientFileName AND UserID = @OldUserID;
UPDATE BPAM_Farms SET UserID = @NewUserID WHERE ClientFileNameGUID = @ClientFileGUID;
UPDATE BPAM_PadMaster SET UserID = @NewUserID WHERE ClientFileNameGUID = @ClientFileGUID;
UPDATE BPAM_PadMaps SET UserID = @NewUserID WHERE ClientFileNameGUID = @ClientFileGUID;
UPDATE BPAM_FarmMaps SET UserID = @NewUserID WHERE ClientFileNameGUID = @ClientFileGUID;
UPDATE BPAM_pUsage SET UserID = @NewUserID WHERE ClientFileNameGUID = @ClientFileGUID;
UPDATE BPAM_Fertilisers SET UserID = @NewUserID WHERE ClientFileNameGUID = @ClientFileGUID;
UPDATE BPAM_ChemMix SET UserID = @NewUserID WHERE ClientFileNameGUID = @ClientFileGUID;
UPDATE BPAM_DiaryMedia SET UserID = @NewUserID WHERE ClientFileNameGUID = @ClientFileGUID;
UPDATE BPAM_LabTest SET UserID = @NewUserID WHERE ClientFileNameGUID = @ClientFileGUID;
UPDATE BPAM_LabTestAnalyte SET UserID = @NewUserID WHERE ClientFileNameGUID = @ClientFileGUID;
UPDATE BPAM_RepExtensionFiles SET UserID = @NewUserID WHERE ClientFileNameGUID = @ClientFileGUID;
INSERT INTO BPAM_ClientFileChangeOwner (UserID, ClientFileName, ClientFileNameGUID, IsProcessed, IsSuccessful, DateModified)
VALUES (@NewUserID, @ClientFileName, @ClientFileGUID, 1, @RETURN_VALUE = 0, datetime('now', 'localtime'));

--- SP_RPT_ZalsaBex_ProdForSplitPadAct
-- No mapped table holds regions, so @organisationRegionID is not used.
SELECT CAST(u.Year AS TEXT) AS CropCycle,
       IFNULL((SELECT m.CropName FROM BPAM_CropPrice_Detail d JOIN BPAM_CropPrice_Master m ON m.CropTypeID = d.CropTypeID
               WHERE d.ClientFileNameGUID = u.ClientFileNameGUID AND d.cID = u.CropID), CAST(u.CropID AS TEXT)) AS Crop,
       CAST(u.VarID AS TEXT) AS Variety, u.code AS VarCode, NULL AS Country, i.BusName AS TradingName, i.Town, i.State,
       (SELECT pad_Name FROM BPAM_PadMaster m WHERE m.UserID = u.UserID AND m.ClientFileNameGUID = u.ClientFileNameGUID AND m.pad_Number = u.Pad_Number) AS Paddock,
       u.split AS Split, u.sowDate AS SowingDate, u.hDate AS HarvestDate, u.area AS ha, u.Y1 AS thaExpected,
       u.Y1 * 1000 AS kghaExpected, u.Y2 * 1000 AS kghaTarget, u.area * u.Y1 AS tonnesExpected, u.area * u.Y2 AS tonnesTarget,
       u.area * u.Y3 AS TExpectedPotential, u.area * u.Y2 AS TExpectedTarget
FROM BPAM_pUsage u
LEFT JOIN BPAM_id i ON i.UserID = u.UserID AND i.ClientFileName = u.ClientFileName
WHERE u.sowDate BETWEEN @dateFrom AND @dateTo AND (u.UserID = @user OR [InList](@userIDs, u.UserID));

--- CropPrice_UpdateList
INSERT INTO BPAM_CropPrice (CropTypeID, Price, IsActive, DateModified, ModifiedByUserID)
SELECT m.CropTypeID, 0, 1, datetime('now', 'localtime'), @pUserID FROM BPAM_CropPrice_Master m
WHERE m.TradingNameID = @pTNID AND NOT EXISTS (SELECT 1 FROM BPAM_CropPrice p WHERE p.CropTypeID = m.CropTypeID AND p.IsActive = 1);

--- isValidColumn @TableName @ColumnName
SELECT EXISTS (SELECT 1 FROM pragma_table_info(@TableName) WHERE name = @ColumnName COLLATE NOCASE);

--- getRecommendedRatesXMLForSST @recEvalID @userID
SELECT CAST(b.RecommendationBlendID AS TEXT) AS EventID,
       '<Rates>' || group_concat('<Rate Value="' || r.Rate || '" Selected="' || r.Selected || '"/>', '') || '</Rates>' AS RecoXML
FROM RecommendationBlend b
JOIN RecommendationBlendRate r ON r.UserID = b.UserID AND r.RecommendationBlendID = b.RecommendationBlendID
WHERE b.UserID = @userID AND r.RecommendationEvaluationID = @recEvalID
GROUP BY b.RecommendationBlendID;

--- SP_PO_List_Status
SELECT p.PurchaseOrderNo, NULL AS LabName, COUNT(*) AS OrderQty, MIN(p.DateCreated) AS poDate,
       SUM(EXISTS (SELECT 1 FROM LabTest t WHERE t.UserID = p.UserID AND t.Barcode = p.Barcode)) AS FillQty
FROM LabTestPrelogged p
WHERE p.UserID = @pUserID AND (IFNULL(@pPoNo, '') = '' OR p.PurchaseOrderNo = @pPoNo)
GROUP BY p.PurchaseOrderNo;

--- SP_Labtest_List
SELECT p.LabTestPreloggedID, t.LabTestID, p.Barcode, p.PurchaseOrderNo, p.Product, pad.PaddockName, pad.FarmName, pad.TradingName,
       IFNULL((SELECT Code FROM vw_TestTypes tt WHERE tt.TestTypeID = t.TestTypeID), '') AS Description,
       p.ParentLabTestPreloggedID, t.SampleDate, p.DateCreated, p.EvaluationID, p.SampleDepthFrom, p.SampleDepthTo,
       CASE WHEN t.AnalysisDate IS NULL THEN 'Received' ELSE 'Completed' END AS Status,
       (SELECT Barcode FROM LabTestPrelogged q WHERE q.UserID = p.UserID AND q.LabTestPreloggedID = p.ParentLabTestPreloggedID) AS Parent,
       (SELECT COUNT(*) FROM RecommendationEvaluation e WHERE e.UserID = t.UserID AND e.LabTestID = t.LabTestID) AS RecoCount,
       (SELECT COUNT(*) FROM LabTestPreloggedPaddocks a WHERE a.UserID = p.UserID AND a.LabTestPreloggedID = p.LabTestPreloggedID) AS Association
FROM LabTestPrelogged p
JOIN LabTest t ON t.UserID = p.UserID AND t.Barcode = p.Barcode
LEFT JOIN [SectionPaddock]() pad ON pad.UserID = p.UserID AND pad.PaddockSectionID = p.PaddockSectionID
WHERE p.UserID = @pUserID;

--- SP_Recommendation_List
SELECT r.RecommendationID, r.RecommendationName, r.AdviserID, r.DateCreated, r.DateModified,
       c.FirstName || ' ' || c.Surname AS AdviserName, pad.TradingName, pad.FarmName AS Farm, pad.PaddockName AS Paddock,
       CAST(e.EvaluationID AS TEXT) AS Evaluation, t.Barcode
FROM Recommendation r
LEFT JOIN Adviser a ON a.UserID = r.UserID AND a.AdviserID = r.AdviserID
LEFT JOIN Contact c ON c.UserID = a.UserID AND c.ContactID = a.ContactID
LEFT JOIN RecommendationEvaluation e ON e.rowid = (SELECT rowid FROM RecommendationEvaluation WHERE UserID = r.UserID AND RecommendationID = r.RecommendationID ORDER BY Sequence LIMIT 1)
LEFT JOIN LabTest t ON t.UserID = e.UserID AND t.LabTestID = e.LabTestID
LEFT JOIN [SectionPaddock]() pad ON pad.UserID = e.UserID AND pad.PaddockSectionID = e.PaddockSectionID
WHERE r.UserID = @pUserID;

--- SP_WC_POItems
SELECT p.LabTestPreloggedID, (SELECT Barcode FROM LabTestPrelogged q WHERE q.UserID = p.UserID AND q.LabTestPreloggedID = p.ParentLabTestPreloggedID) AS ParentBarcode,
       p.Product, p.EvaluationID, CAST(p.EvaluationID AS TEXT) AS EvaluationName, pad.PaddockName AS Paddock, pad.FarmName AS Farm,
       pad.TradingName, pad.PaddockID, t.LabTestID, CASE WHEN t.LabTestID IS NULL THEN 'Pending' ELSE 'Received' END AS Status
FROM LabTestPrelogged p
LEFT JOIN LabTest t ON t.UserID = p.UserID AND t.Barcode = p.Barcode
LEFT JOIN [SectionPaddock]() pad ON pad.UserID = p.UserID AND pad.PaddockSectionID = p.PaddockSectionID
WHERE p.UserID = @userID;

--- SP_CornerPost_GetID_ByTable
SELECT IFNULL(MAX({@tblName.@tblKey}), 0) + 1 AS "" FROM {@tblName} WHERE UserID = @pUserID;

--- getUniqueIDByTable
SELECT IFNULL(MAX({@tblName.@tblKey}), 0) + 1 AS "" FROM {@tblName} WHERE UserID = @pUserID;

--- sp_ApplicationComment_DefaultComments
SELECT CASE WHEN EXISTS (SELECT 1 FROM Adviser WHERE UserID = @pUserID AND AdviserID = @AdviserID) THEN 0 ELSE 1 END AS [@RETURN_VALUE];
SELECT CASE @RETURN_VALUE WHEN 0 THEN NULL ELSE 'Adviser not found' END AS [@ErrorMsg];
INSERT INTO AdviserApplicationComment (UserID, AdviserApplicationCommentID, ApplicationCommentID, DateCreated, DateModified)
SELECT @pUserID, (SELECT IFNULL(MAX(AdviserApplicationCommentID), 0) FROM AdviserApplicationComment WHERE UserID = @pUserID) + ROW_NUMBER() OVER (ORDER BY b.ApplicationCommentID),
       b.ApplicationCommentID, datetime('now', 'localtime'), datetime('now', 'localtime')
FROM (SELECT DISTINCT ApplicationCommentID FROM RecommendationBlend WHERE UserID = @pUserID) b
WHERE @RETURN_VALUE = 0 AND NOT EXISTS (SELECT 1 FROM AdviserApplicationComment a WHERE a.UserID = @pUserID AND a.ApplicationCommentID = b.ApplicationCommentID);

--- sp_TimingComment_DefaultComments
SELECT CASE WHEN EXISTS (SELECT 1 FROM Adviser WHERE UserID = @pUserID AND AdviserID = @AdviserID) THEN 0 ELSE 1 END AS [@RETURN_VALUE];
SELECT CASE @RETURN_VALUE WHEN 0 THEN NULL ELSE 'Adviser not found' END AS [@ErrorMsg];
INSERT INTO AdviserTimingComment (UserID, AdviserTimingCommentID, TimingCommentID, DateCreated, DateModified)
SELECT @pUserID, (SELECT IFNULL(MAX(AdviserTimingCommentID), 0) FROM AdviserTimingComment WHERE UserID = @pUserID) + ROW_NUMBER() OVER (ORDER BY c.TimingCommentID),
       c.TimingCommentID, datetime('now', 'localtime'), datetime('now', 'localtime')
FROM TimingComment c
WHERE @RETURN_VALUE = 0 AND c.UserID = @pUserID AND c.AdviserID = @AdviserID
  AND NOT EXISTS (SELECT 1 FROM AdviserTimingComment a WHERE a.UserID = c.UserID AND a.TimingCommentID = c.TimingCommentID);

--- ExportToExcelRows @pUserID @pDateFrom @pDateTo @pPaddocks @pAnalytes @pEvalID @wholeAmounts
-- The rows of SP_ExportToExcel_Results and SP_ExportToExcel_Results2; the second reads whole apply amounts.
SELECT NULL AS AnalyteTypeID, NULL AS AnalyteOrder, la.AnalyteID, (SELECT Analyte FROM vw_Analytes v WHERE v.AnalyteID = la.AnalyteID) AS Analyte,
       la.ResultValue AS AnalyteResult,
       CASE WHEN @wholeAmounts = 1 THEN CAST(ea.ActualApplyAmount AS INTEGER) ELSE ea.ActualApplyAmount END AS ActualApplyAmount,
       CASE WHEN @wholeAmounts = 1 THEN CAST(ea.AdjustedApplyAmount AS INTEGER) ELSE ea.AdjustedApplyAmount END AS AdjustedApplyAmount,
       pad.PaddockID, t.CentralLabTestID, t.LabTestID, t.UserID, t.LabTestGroupID, t.PaddockSectionID, t.Sequence, t.TestTypeID, t.ReportRef,
       t.SampleBagRef, t.SampleDate, t.PlantingDate, t.CropID, t.CropOther, t.CropVariety, t.GrowthStageID, t.GrowthStageOther, t.UniqueRefLocal,
       t.DateCreated, t.DateModified, t.UpdateVer, t.ResultSourceID, t.Barcode, t.AnalysisDate, t.ReceivedDate, t.Lab_LatitudeGPS, t.Lab_LongitudeGPS,
       t.Lab_Altitude, t.Lab_GridReference, t.LatitudeGPS, t.LongitudeGPS, IFNULL(g.IsActive, 0) AS IsActive, IFNULL(g.SearchKey, '') AS SearchKey
FROM LabTestAnalyte la
JOIN LabTest t ON t.UserID = la.UserID AND t.LabTestID = la.LabTestID
JOIN [SectionPaddock]() pad ON pad.UserID = t.UserID AND pad.PaddockSectionID = t.PaddockSectionID
LEFT JOIN LabTestGroup g ON g.UserID = t.UserID AND g.LabTestGroupID = t.LabTestGroupID
LEFT JOIN RecommendationEvaluationAnalyte ea ON ea.rowid = (
    SELECT a.rowid FROM RecommendationEvaluation e JOIN RecommendationEvaluationAnalyte a ON a.UserID = e.UserID AND a.RecommendationEvaluationID = e.RecommendationEvaluationID
    WHERE e.UserID = t.UserID AND e.LabTestID = t.LabTestID AND a.AnalyteID = la.AnalyteID AND (@pEvalID IS NULL OR e.EvaluationID = @pEvalID) LIMIT 1)
WHERE t.UserID = @pUserID AND date(t.SampleDate) BETWEEN @pDateFrom AND @pDateTo AND [InList](@pPaddocks, pad.PaddockID)
  AND (@pAnalytes IS NULL OR [InList](@pAnalytes, la.AnalyteID));

--- SP_ExportToExcel_Results
SELECT * FROM [ExportToExcelRows](@pUserID, @pDateFrom, @pDateTo, @pPaddocks, NULL, NULL, 0);

--- SP_ExportToExcel_Results2
SELECT * FROM [ExportToExcelRows](@pUserID, @pDateFrom, @pDateTo, @pPaddocks, @pAnalytes, @pEvalID, 1);
