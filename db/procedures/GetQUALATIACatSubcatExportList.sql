-- GetQUALATIACatSubcatExportList: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The rows of the EBT processor's category/subcategory file (050 QUALATIACatSubcatFile.LoadCatSubcatFile, sent by
-- 041 BatchProcessManager.SendEbtBatchFiles): one detail row per pair of EBTFOODCATSUBCATEGORY, by category and
-- subcategory, in the columns of dsQUALATIACatSubcatFile.CatSubcatFile. ActionCode '01' adds or keeps a pair, '02'
-- takes out one whose Active is 'N'; the dates are text yyyyMMdd (effective: the pair's creation, expiry: none,
-- 99991231); the shopping list description is the subcategory's short description, the category's short one
-- its description cut to 20. @ChangesOnly 'Y' keeps the pairs changed since the last sending, the
-- CatSubcatLastTransmitDate of EBTCONNECTIONINFO (all pairs when it is not there).
-- Parameters: @ChangesOnly varchar(1)
SET NOCOUNT ON;
DECLARE @LastTransmit datetime;
SET @LastTransmit = (SELECT CONVERT(datetime, VALUE) FROM EBTCONNECTIONINFO WHERE NAME = 'CatSubcatLastTransmitDate' AND VALUE IS NOT NULL AND VALUE <> '');
SELECT 'DT' AS RecordType,
       CASE WHEN cs.Active = 'N' THEN '02' ELSE '01' END AS ActionCode,
       CAST(NULL AS varchar(10)) AS WicProgramItemCode,
       cs.FOODCATEGORYCD AS CategoryNumber, cs.FOODSUBCATEGORYCD AS SubcategoryNumber,
       COALESCE(cs.UNITOFMEASURECD, '') AS UnitOfMeasure,
       cs.SUBCATSHORTDESCRIPTION AS ShoppingListDescription,
       'N' AS RebateFlag,
       CAST(NULL AS varchar(6)) AS NIT,
       '99991231' AS ExpireDate,
       CAST(NULL AS varchar(10)) AS ProfileNumber,
       CAST(NULL AS varchar(1)) AS ReductionIndicator,
       CONVERT(varchar(8), COALESCE(cs.CREATEDTTM, GETDATE()), 112) AS EffectiveDate,
       CAST(NULL AS varchar(10)) AS ErrorCode, CAST(NULL AS varchar(10)) AS ResponseCode,
       cs.FOODCATDESCRIPTION AS CategoryLongDesc,
       substr(cs.FOODCATDESCRIPTION, 1, 20) AS CategoryShortDesc,
       cs.FOODSUBCATDESCRIPTION AS SubCatLongDesc
FROM EBTFOODCATSUBCATEGORY cs
WHERE @ChangesOnly <> 'Y' OR @LastTransmit IS NULL
   OR COALESCE(cs.MODIFYDTTM, cs.CREATEDTTM) > @LastTransmit
ORDER BY cs.FOODCATEGORYCD, cs.FOODSUBCATEGORYCD;
