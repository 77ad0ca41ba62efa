-- uspVendorAddNewPriceListItems: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- A food distribution item just added (059 VendorManager.SaveFoodDistributionItem, from 066 frmUpdateFoodDistributionItem)
-- is put on each vendor's latest price list (VENDORPRICELIST) as an item not yet priced (VENDORPRICE, no price, not in
-- the averages), so the vendor's next prices can name it. With no price lists there is nothing to add.
-- Parameters: @DistributionItemID int, @UserID varchar(20)
SET NOCOUNT ON;
INSERT INTO VENDORPRICE (VENDORID, PRICELISTDATE, DISTRIBUTIONITEMID, VENDORPRICE, INCLUDEINAVG, CURRENTPRICE, CREATEUSERID, CREATEDTTM)
SELECT pl.VENDORID, pl.PRICELISTDATE, @DistributionItemID, NULL, 'N', NULL, @UserID, GETDATE()
FROM VENDORPRICELIST pl
WHERE pl.PRICELISTDATE = (SELECT MAX(l.PRICELISTDATE) FROM VENDORPRICELIST l WHERE l.VENDORID = pl.VENDORID)
  AND NOT EXISTS (SELECT 1 FROM VENDORPRICE p WHERE p.VENDORID = pl.VENDORID AND p.PRICELISTDATE = pl.PRICELISTDATE AND p.DISTRIBUTIONITEMID = @DistributionItemID);
