-- uspVendorFoodPriceGetMultipliers: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The food price multipliers by distribution item (040 frmMaintainFoodPriceMultipliers through 050
-- FoodInstrumentsManager.GetMultipliers): first the names of the results (TableID, TableName, which
-- DBUtil.TransformDataSet gives the tables), then the base food categories, the distribution items and their
-- multipliers (a parent item, the child item it stands for and the multiplier), with the window's column names.
-- Parameters: @pStateCodes varchar, @pUsePriceSurveyByDistributionItem bit, @pUsePriceSurveyByUPC bit,
-- @pUseSingleTableView bit (each optional; the results are those of the price survey by distribution item)
SET NOCOUNT ON;
SELECT 1 AS TableID, 'BaseFoodCategory' AS TableName UNION ALL SELECT 2, 'FoodDistributionItem' UNION ALL SELECT 3, 'FoodDistributionItemMultiplier';
SELECT BASEFOODCATEGORYID AS BaseFoodCategoryID, DESCRIPTION AS BaseFoodCategoryDescription FROM BASEFOODCATEGORY ORDER BY SORTVALUE, DESCRIPTION;
SELECT DISTRIBUTIONITEMID AS DistributionItemID, DESCRIPTION AS Description, BASEFOODCATEGORYID AS BaseFoodCategoryID
FROM FOODDISTRIBUTIONITEM WHERE ACTIVE = 'Y' ORDER BY DESCRIPTION;
SELECT m.DISTRIBUTIONITEMID AS DistributionItemID, p.DESCRIPTION AS ParentDescription, m.MULTIPLIER AS Multiplier,
       m.CHILDDISTRIBUTIONITEMID AS ChildDistributionItemID, c.DESCRIPTION AS ChildDescription, p.BASEFOODCATEGORYID AS BaseFoodCategoryID
FROM FOODDISTRIBUTIONITEMPRICEMULTIPLIER m
JOIN FOODDISTRIBUTIONITEM p ON p.DISTRIBUTIONITEMID = m.DISTRIBUTIONITEMID
JOIN FOODDISTRIBUTIONITEM c ON c.DISTRIBUTIONITEMID = m.CHILDDISTRIBUTIONITEMID
ORDER BY p.DESCRIPTION;
