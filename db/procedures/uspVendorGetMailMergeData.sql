-- uspVendorGetMailMergeData: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The merge data of a custom form letter (059 VendorManager.GetMailMergeData, 064 frmVendorLetterGenerationCustom):
-- the first result names the data set and its table MailMergeData, as DBUtil.TransformDataSet reads it; the second
-- holds a row for each vendor of @pVendorIds and each vendor of the corporate parents of @pCorporateParentIds (lists
-- split by commas), its columns the aliases of MAILMERGEFIELDS (the generator fills a template's field from the column
-- of its name) with VendorId and CorporateParentId, by which the generator picks each letter's rows.
-- Parameters: @pAliases varchar(8000), @pCorporateParentIds varchar(8000), @pVendorIds varchar(8000), @pOverrideFields varchar(8000), @pOverrideFieldValues varchar(8000), @pUseSingleTableView bit
SET NOCOUNT ON;
SELECT 'MailMergeData' AS DataSetName, 1 AS TableID, 'MailMergeData' AS TableName;
SELECT l.VENDORID AS VendorId, l.CORPORATEPARENTID AS CorporateParentId, l.TRADENAME AS VendorName, l.STAMPNUMBER AS StampNumber,
       l.PHYSICALADDRESS AS PhysicalAddress, l.PHYSICALCITY AS PhysicalCity, l.PHYSICALZIPCODE AS PhysicalZipCode
FROM V_VENDORLIST l
WHERE ',' + @pVendorIds + ',' LIKE '%,' + l.VENDORID + ',%'
   OR ',' + @pCorporateParentIds + ',' LIKE '%,' + CAST(l.CORPORATEPARENTID AS varchar(10)) + ',%'
ORDER BY l.TRADENAME, l.VENDORID;
