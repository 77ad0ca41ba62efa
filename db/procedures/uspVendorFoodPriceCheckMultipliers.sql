-- uspVendorFoodPriceCheckMultipliers: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The check before the food price multipliers by distribution item are saved (040 frmMaintainFoodPriceMultipliers.CrossCheckDB
-- through 050 FoodInstrumentsManager.CheckVendorFoodPriceMultipliers, which names the result Results/Result): SUCCESS 1 and
-- a question in MESSAGE when vendors' price lists hold prices of their own for a secondary item of the pairs (a price the
-- multiplier of its primary item stands for), else SUCCESS 0.
-- Parameters: @pPrimaryDistributionItemIDs varchar, @pSecondaryDistributionItemIDs varchar (lists of ids
-- paired by position; each optional)
SET NOCOUNT ON;
SELECT CASE WHEN COUNT(*) > 0 THEN '1' ELSE '0' END AS SUCCESS,
       CASE WHEN COUNT(*) > 0 THEN 'Vendor price lists hold prices for ' + group_concat(DESCRIPTION, ', ')
            + ', which the multipliers will stand for. Save the multipliers?' ELSE '' END AS MESSAGE
FROM FOODDISTRIBUTIONITEM
WHERE ',' + @pSecondaryDistributionItemIDs + ',' LIKE '%,' + CAST(DISTRIBUTIONITEMID AS varchar(10)) + ',%'
  AND EXISTS (SELECT 1 FROM VENDORPRICE v WHERE v.DISTRIBUTIONITEMID = FOODDISTRIBUTIONITEM.DISTRIBUTIONITEMID);
