-- uspGetServiceSiteRedemptions: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The items service sites handed out against EBT issuances (050 FoodInstrumentsManager.GetServiceSiteRedemptions:
-- 009 frmEBTViewServiceSiteRedemptions, the Participant List's View Service Site Redemptions), logged from @BeginDate
-- through the whole of @EndDate, narrowed to a household, an issuance number (0: any), a participant, an agency and a
-- service site where they are given (empty: any); newest first, with the recipient's name, the food item's category,
-- subcategory and description and the agency's and site's names.
-- Parameters: @HouseholdId varchar(8), @IssuanceNumber bigint, @StateWicId varchar(8), @AgencyId varchar(3), @ServiceSiteId varchar(3), @BeginDate datetime, @EndDate datetime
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
WHERE r.CreateDtTm >= @BeginDate AND r.CreateDtTm < DATEADD(day, 1, @EndDate)
  AND (@HouseholdId IS NULL OR @HouseholdId = '' OR m.HOUSEHOLDID = @HouseholdId)
  AND (@IssuanceNumber IS NULL OR @IssuanceNumber = 0 OR r.IssuanceNumber = @IssuanceNumber)
  AND (@StateWicId IS NULL OR @StateWicId = '' OR r.StateWicId = @StateWicId)
  AND (@AgencyId IS NULL OR @AgencyId = '' OR r.AgencyId = @AgencyId)
  AND (@ServiceSiteId IS NULL OR @ServiceSiteId = '' OR r.ServiceSiteId = @ServiceSiteId)
ORDER BY r.CreateDtTm DESC, r.Id DESC;
