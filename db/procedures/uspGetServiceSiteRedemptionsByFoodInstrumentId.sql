-- uspGetServiceSiteRedemptionsByFoodInstrumentId: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The items service sites handed out (050 FoodInstrumentsManager.GetServiceSiteRedemptionsByFoodInstrumentId: 062 ctlFIHistory, the items handed out against one benefit), as uspGetServiceSiteRedemptions gives them and the manager reads them
-- (the same columns), those logged against @FoodInstrumentId; newest first.
-- Parameters: @FoodInstrumentId varchar(20)
SET NOCOUNT ON;
SELECT r.Id, r.StateWicId, ISNULL(m.FIRSTNAME, '') AS RecipientFirstName, m.MIDDLEINITIAL AS RecipientMiddleInitial,
       ISNULL(m.LASTNAME, '') AS RecipientLastName, ISNULL(r.FoodInstrumentId, 0) AS FoodInstrumentId,
       r.FoodInstrumentSetId, ISNULL(r.IssuanceNumber, 0) AS IssuanceNumber, ISNULL(r.FoodItemId, 0) AS FoodItemId,
       ISNULL(r.DistributionItemId, 0) AS DistributionItemId, ISNULL(r.FoodItemCategory, '') AS FoodItemCategoryCode,
       ISNULL(c.FOODCATDESCRIPTION, '') AS FoodItemCategoryName, ISNULL(r.FoodItemSubcategory, '') AS FoodItemSubcategoryCode,
       ISNULL(c.FOODSUBCATDESCRIPTION, '') AS FoodItemSubcategoryName,
       ISNULL(f.DESCRIPTION, ISNULL(r.Description, '')) AS FoodItemDescription, ISNULL(r.UPC, '') AS Upc,
       ISNULL(r.UPCPackageSizeUnits, 0) AS UpcPackageSizeUnits, ISNULL(r.Quantity, 0) AS Quantity,
       ISNULL(r.ClaimAmount, 0) AS ClaimAmount, ISNULL(r.PaidAmount, 0) AS PaidAmount, r.TransactionTypeId, r.Note,
       ISNULL(a.NAME, '') AS AgencyName, ISNULL(s.SERVICESITENAME, '') AS ServiceSiteName,
       ISNULL(r.CreateUserId, '') AS CreateUser, r.CreateDtTm AS CreateDate
FROM ServiceSiteRedemptionLog r
LEFT JOIN MEMBER m ON m.STATEWICID = r.StateWicId
LEFT JOIN FOODITEM f ON f.FOODITEMID = r.FoodItemId
LEFT JOIN EBTFOODCATSUBCATEGORY c ON c.FOODCATEGORYCD = r.FoodItemCategory AND c.FOODSUBCATEGORYCD = r.FoodItemSubcategory
LEFT JOIN AGENCY a ON a.AGENCYID = r.AgencyId
LEFT JOIN SERVICESITE s ON s.AGENCYID = r.AgencyId AND s.SERVICESITEID = r.ServiceSiteId
WHERE r.FoodInstrumentId = @FoodInstrumentId
ORDER BY r.CreateDtTm DESC, r.Id DESC;
