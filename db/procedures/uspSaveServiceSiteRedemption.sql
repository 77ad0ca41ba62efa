-- uspSaveServiceSiteRedemption: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Logs an item a service site hands out against a participant's EBT issuance (050
-- FoodInstrumentsManager.SaveServiceSiteRedemption, from 009 EBTIssuance's service-site items): a new
-- ServiceSiteRedemptionLog row with the member's household, the food instrument set the issuance number stands for
-- (EBTISSUANCECROSSREF) and the distribution item's EBT category and subcategory.
-- Parameters: @StateWicId varchar(8), @DistributionItemId bigint, @FoodItemID bigint, @Quantity decimal, @ClaimAmount decimal, @PaidAmount decimal, @AgencyId varchar(3), @ServiceSiteId varchar(3), @IssuanceNumber bigint, @TransactionTypeId int, @Note varchar(255), @UserId varchar(20)
SET NOCOUNT ON;
INSERT INTO ServiceSiteRedemptionLog (Id, HouseholdId, StateWicId, FoodInstrumentSetId, DistributionItemId, FoodItemId,
    FoodItemCategory, FoodItemSubcategory, Description, Quantity, ClaimAmount, PaidAmount, TransactionTypeId, Note,
    AgencyId, ServiceSiteId, IssuanceNumber, CreateUserId, CreateDtTm)
SELECT (SELECT ISNULL(MAX(Id), 0) + 1 FROM ServiceSiteRedemptionLog),
       (SELECT CAST(m.HOUSEHOLDID AS int) FROM MEMBER m WHERE m.STATEWICID = @StateWicId), @StateWicId,
       (SELECT x.FOODINSTRUMENTSETID FROM EBTISSUANCECROSSREF x WHERE x.EBTISSUANCENBR = @IssuanceNumber),
       @DistributionItemId, @FoodItemID, d.FOODCATEGORYCD, d.FOODSUBCATEGORYCD, d.DESCRIPTION, @Quantity, @ClaimAmount,
       @PaidAmount, @TransactionTypeId, @Note, @AgencyId, @ServiceSiteId, @IssuanceNumber, @UserId, GETDATE()
FROM (SELECT 1 AS one) o
LEFT JOIN FOODDISTRIBUTIONITEM d ON d.DISTRIBUTIONITEMID = @DistributionItemId;
