-- uspGetFoodInstrumentItemDetails: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The benefit items a household ID change took from the old household (055 ParticipantManager.GetFoodInstrumentItemDetails;
-- F10 Change Household ID at a clinic that issues EBT, 062 frmHHGuidedScript's Add Benefits to New Household, which
-- reissues them): the item details (FOODINSTRUMENTITEMDETAIL, as EBTBenefitMessage.SaveFoodInstrumentItemDetail writes
-- them under the change's id) of the change (@pHouseholdChangeEbtId; not sent: any) and transaction type
-- (@pTransactionTypeId, 3 the benefits recovered from the card by the void), with the columns the script reads.
-- Parameters: @pHouseholdChangeEbtId int, @pTransactionTypeId varchar(10)
SET NOCOUNT ON;
SELECT d.DETAILITEMID AS DetailItemId, d.FOODINSTRUMENTID AS FoodInstrumentId, d.FOODCATEGORYCD AS FoodCategoryCd,
       d.FOODSUBCATEGORYCD AS FoodSubcategoryCd, d.DISTRIBUTIONITEMID AS DistributionItemId, d.ITEMQUANTITY AS ItemQuantity,
       d.TRANSACTIONTYPEID AS TransactionTypeId, d.HOUSEHOLDCHANGEEBTID AS HouseholdChangeEbtId, d.FOODINSTRUMENTSETID AS FoodInstrumentSetId
FROM FOODINSTRUMENTITEMDETAIL d
WHERE (@pHouseholdChangeEbtId IS NULL OR d.HOUSEHOLDCHANGEEBTID = @pHouseholdChangeEbtId)
  AND d.TRANSACTIONTYPEID = @pTransactionTypeId
ORDER BY d.FOODINSTRUMENTID, d.DETAILITEMID;
