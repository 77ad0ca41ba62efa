-- GetJPMAPLExportList: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The rows of the EBT processor's approved product list file (050 JPMAPLFile.LoadAPLFile, sent by 041
-- BatchProcessManager.SendEbtBatchFiles): one row per authorized UPC/PLU of EbtAuthorizedUpc and peer group with a
-- price for its food distribution item (PEERGROUPFOODITEM.MAXPRICE; peer group 0 at price 0 when none), sorted by
-- UPC, as GetAPLFileText merges the rows of one UPC into one record, in the columns of dsJPMAPLFile.APLFile.
-- ActionCode '01' adds or keeps a UPC, '02' takes out one ended (ENDDATE before today) or not allowable;
-- UPCPLUIndicator 'PLU' when PLUIND is 'Y'; Quantity the benefit quantity as text with two decimals; UPCLength
-- UPCPLUDATALENGTH (else the length of the code); APLTypes its EBTUPCAPLTYPE codes joined by ','. @ChangesOnly 'Y'
-- keeps the UPCs changed (or with APL types changed) since the APLLastTransmitDate of EBTCONNECTIONINFO (all UPCs
-- when it is not there).
-- Parameters: @ChangesOnly varchar(1)
SET NOCOUNT ON;
DECLARE @LastTransmit datetime;
SET @LastTransmit = (SELECT CONVERT(datetime, VALUE) FROM EBTCONNECTIONINFO WHERE NAME = 'APLLastTransmitDate' AND VALUE IS NOT NULL AND VALUE <> '');
SELECT 'DT' AS RecordType,
       CASE WHEN (u.ENDDATE IS NOT NULL AND u.ENDDATE < CONVERT(date, GETDATE())) OR u.ALLOWABLE = 'N' THEN '02' ELSE '01' END AS ActionCode,
       CASE WHEN u.PLUIND = 'Y' THEN 'PLU' ELSE 'UPC' END AS UPCPLUIndicator,
       u.UPCCD AS UPCPLUNumber,
       COALESCE(u.SHORTPRODUCTDESCRIPTION, u.UPCDESCRIPTION, '') AS ProductDescription,
       COALESCE(u.UNITOFMEASURECD, '') AS UnitOfMeasure,
       COALESCE(u.MANUALAUTHORIZATIONFLAG, 'N') AS ManualAuthHoldInd,
       COALESCE(u.FOODCATEGORYCD, '') AS Category, COALESCE(u.FOODSUBCATEGORYCD, '') AS Subcategory,
       printf('%.2f', COALESCE(u.QUANTITY, 0)) AS Quantity,
       CAST(COALESCE(p.PEERGROUP, 0) AS varchar(2)) AS PeerGroupID,
       COALESCE(p.MAXPRICE, 0) AS PeerGroupMaxPrice,
       CAST(NULL AS varchar(6)) AS NIT,
       COALESCE(u.ENDDATE, '9999-12-31') AS ExpireDate,
       CAST(NULL AS varchar(10)) AS ProfileNumber,
       CASE WHEN u.PLUIND = 'Y' THEN 'Y' ELSE 'N' END AS WeightCalculation,
       'N' AS BroadbandFlag,
       COALESCE(u.STARTDATE, u.CREATEDTTM, GETDATE()) AS EffectiveDate,
       COALESCE(substr(u.REBATEITEM, 1, 1), 'N') AS RebateFlag,
       CAST(NULL AS varchar(10)) AS ErrorCode, CAST(NULL AS varchar(10)) AS ResponseCode,
       COALESCE(CAST(NULLIF(u.UPCPLUDATALENGTH, '') AS int), length(u.UPCCD)) AS UPCLength,
       COALESCE((SELECT group_concat(t.APLTYPE, ',') FROM (SELECT APLTYPE FROM EBTUPCAPLTYPE a
                 WHERE a.UPCCD = u.UPCCD AND a.STATECD = u.STATECD ORDER BY APLTYPE) t), '') AS APLTypes
FROM EbtAuthorizedUpc u
LEFT JOIN PEERGROUPFOODITEM p ON p.DISTRIBUTIONITEMID = u.DistributionItemID AND p.MAXPRICE IS NOT NULL
WHERE @ChangesOnly <> 'Y' OR @LastTransmit IS NULL
   OR COALESCE(u.MODIFYDTTM, u.CREATEDTTM) > @LastTransmit
   OR EXISTS (SELECT 1 FROM EBTUPCAPLTYPE a WHERE a.UPCCD = u.UPCCD AND a.STATECD = u.STATECD AND COALESCE(a.MODIFYDTTM, a.CREATEDTTM) > @LastTransmit)
ORDER BY u.UPCCD, p.PEERGROUP;
