-- uspGetFoodDistItemDesc: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The description of a food instrument item's distribution item, as the benefit lists show it (050
-- FoodInstrumentsManager.GetItemDescriptionWithLinkedItems, called by GetFoodInstrumentItemsWithLinkedItems for each
-- item of the benefits 009 frmIdentifyChecks lists to void or mark lost/stolen, and by SaveReprintData for reprinted
-- items): FOODDISTRIBUTIONITEM.DESCRIPTION, followed by the description of the distribution item the food item's
-- purchase size links to (ITEMPURCHASESIZE.LINKEDDISTRIBUTIONITEMID, when it has a linkage type) as " / <linked>".
-- No row when the distribution item is unknown (the caller then keeps the item's stored description).
-- Called as text: EXEC dbo.uspGetFoodDistItemDesc <DistributionItemID>, <FoodItemID>, <Quantity>
-- Parameters: @DistributionItemID int, @FoodItemID int, @Quantity float
SET NOCOUNT ON;
SELECT d.DESCRIPTION || IFNULL((SELECT ' / ' || l.DESCRIPTION
                                FROM ITEMPURCHASESIZE p
                                JOIN FOODDISTRIBUTIONITEM l ON l.DISTRIBUTIONITEMID = p.LINKEDDISTRIBUTIONITEMID
                                WHERE p.FOODITEMID = @FoodItemID AND p.DISTRIBUTIONITEMID = @DistributionItemID
                                  AND IFNULL(p.LINKAGETYPE, '') <> '' LIMIT 1), '') AS Description
FROM FOODDISTRIBUTIONITEM d
WHERE d.DISTRIBUTIONITEMID = @DistributionItemID;
