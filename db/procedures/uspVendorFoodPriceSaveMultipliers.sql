-- uspVendorFoodPriceSaveMultipliers: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Saves the food price multipliers by distribution item (040 frmMaintainFoodPriceMultipliers sends every row it keeps,
-- through 050 FoodInstrumentsManager.SaveVendorDistPriceMultiplier): @pXml is the XML of a dsDistFoodPriceMultiplier,
-- one <FoodPriceMultiplier> element a multiplier (DistributionItemId, ChildDistributionItemId, Multiplier, UserId), whose
-- rows replace the stored ones; @pDeleteActiveRecords 1 (the window kept no row) removes them all. The row and column
-- patterns and the declaration describe the same XML and change nothing here.
-- Parameters: @pUsePriceSurveyByDistributionItem bit, @pUsePriceSurveyByUPC bit, @pDeleteActiveRecords bit, @pXml varchar(max), @pRowPattern varchar(256), @pColumnPattern varchar(1000), @pColumnDeclaration varchar(1000)
SET NOCOUNT ON;
DELETE FROM FOODDISTRIBUTIONITEMPRICEMULTIPLIER WHERE @pDeleteActiveRecords = 1 OR @pXml IS NOT NULL;
INSERT INTO FOODDISTRIBUTIONITEMPRICEMULTIPLIER (DISTRIBUTIONITEMID, CHILDDISTRIBUTIONITEMID, MULTIPLIER, CREATEUSERID, CREATEDTTM)
SELECT CAST(dbo.XmlElement(x.R, 'DistributionItemId') AS int), CAST(dbo.XmlElement(x.R, 'ChildDistributionItemId') AS int),
       CAST(dbo.XmlElement(x.R, 'Multiplier') AS float), dbo.XmlElement(x.R, 'UserId'), GETDATE()
FROM (SELECT SUBSTRING(p.String, CHARINDEX('<FoodPriceMultiplier>', p.String), LEN(p.String)) AS R
      FROM dbo.SplitText(@pXml, '</FoodPriceMultiplier>') p WHERE CHARINDEX('<FoodPriceMultiplier>', p.String) > 0) x;
