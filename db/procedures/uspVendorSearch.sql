-- uspVendorSearch: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The vendors (059 VendorManager.Search: VendorList's search, the form-letter and training recipient searches) that
-- meet every filter given (comma-separated lists of corporate parents, statuses, peer groups, food stamp and stamp
-- numbers, vendor ids, store types and areas; a ZIP code's start; a city or municipality; a county; a trade name's
-- start; an owner's name, telephone or SSN, among the vendor's Owner contacts). The first result names the data set
-- and the table of the second (@pDatasetName, @pTableNames), as DBUtil.TransformDataSet reads it; the second holds,
-- by the flag set, the columns of a VendorListItem (V_VENDORLIST), of a VendorTrainingListItem
-- (V_VENDOR_TRAINING_LISTITEMS), or the corporate parents of those vendors (dsCorporateParentAC), each column named
-- as the property it fills. The columns of a full Vendor (@pReturnVendorColumns) are not given here.
-- Parameters: @pCorporateParentIds varchar(8000), @pOwnerFirstName varchar(50), @pOwnerLastName varchar(50), @pOwnerMiddleInitial varchar(1), @pStatusCodes varchar(8000), @pZipCode varchar(9), @pCityCode varchar(30), @pCountyCode varchar(3), @pTradeName varchar(50), @pPeerGroupCodes varchar(8000), @pFoodStampNumbers varchar(8000), @pStampNumbers varchar(8000), @pVendorIds varchar(8000), @pOwnerTelephone varchar(10), @pOwnerSSN varchar(9), @pStoreTypeIds varchar(8000), @pAreaIds varchar(8000), @pOrderByColumns varchar(8000), @pReturnVendorColumns bit, @pReturnVendorListItemColumns bit, @pReturnCorporateParentColumns bit, @pReturnScheduleTrainingColumns bit, @pDatasetName varchar(128), @pTableNames varchar(1000), @pSelectColumns varchar(8000)
SET NOCOUNT ON;
SELECT @pDatasetName AS DataSetName, 1 AS TableID, @pTableNames AS TableName;
SELECT l.* INTO #found FROM V_VENDORLIST l
INNER JOIN VENDOR v ON v.VENDORID = l.VENDORID
WHERE (@pCorporateParentIds IS NULL OR ',' + @pCorporateParentIds + ',' LIKE '%,' + CAST(l.CORPORATEPARENTID AS varchar(10)) + ',%')
  AND (@pStatusCodes IS NULL OR ',' + REPLACE(@pStatusCodes, ' ', '') + ',' LIKE '%,' + l.CURRENTSTATUS + ',%')
  AND (@pZipCode IS NULL OR l.PHYSICALZIPCODE LIKE @pZipCode + '%')
  AND (@pCityCode IS NULL OR l.PHYSICALCITY = @pCityCode OR l.MUNICIPALITY = @pCityCode)
  AND (@pCountyCode IS NULL OR l.COUNTYCD = @pCountyCode)
  AND (@pTradeName IS NULL OR l.TRADENAME LIKE @pTradeName + '%')
  AND (@pPeerGroupCodes IS NULL OR ',' + @pPeerGroupCodes + ',' LIKE '%,' + CAST(l.PEERGROUP AS varchar(10)) + ',%')
  AND (@pFoodStampNumbers IS NULL OR ',' + @pFoodStampNumbers + ',' LIKE '%,' + l.FSAUTHORIZATIONNUMBER + ',%')
  AND (@pStampNumbers IS NULL OR ',' + @pStampNumbers + ',' LIKE '%,' + l.STAMPNUMBER + ',%')
  AND (@pVendorIds IS NULL OR ',' + @pVendorIds + ',' LIKE '%,' + l.VENDORID + ',%')
  AND (@pStoreTypeIds IS NULL OR ',' + @pStoreTypeIds + ',' LIKE '%,' + CAST(l.STORETYPEID AS varchar(10)) + ',%')
  AND (@pAreaIds IS NULL OR ',' + @pAreaIds + ',' LIKE '%,' + CAST(v.AREAID AS varchar(10)) + ',%')
  AND (@pOwnerFirstName IS NULL AND @pOwnerLastName IS NULL AND @pOwnerMiddleInitial IS NULL AND @pOwnerTelephone IS NULL
       AND @pOwnerSSN IS NULL
       OR EXISTS (SELECT 1 FROM ContactCrossRef x INNER JOIN Contact c ON c.ContactID = x.ContactID
                  WHERE x.TableName = 'VENDOR' AND x.TableKey = l.VENDORID AND x.ContactType = 'Owner'
                    AND (@pOwnerFirstName IS NULL OR c.FirstName LIKE @pOwnerFirstName + '%')
                    AND (@pOwnerLastName IS NULL OR c.LastName LIKE @pOwnerLastName + '%')
                    AND (@pOwnerMiddleInitial IS NULL OR c.MiddleInitial = @pOwnerMiddleInitial)
                    AND (@pOwnerTelephone IS NULL OR c.Telephone = @pOwnerTelephone)
                    AND (@pOwnerSSN IS NULL OR c.SSN = @pOwnerSSN)));
IF @pReturnVendorListItemColumns = 1
    SELECT VENDORID AS VendorId, CORPORATEPARENTID AS CorporateParentId, PEERGROUP AS PeerGroupCode, TRADENAME AS TradeName,
           PHYSICALADDRESS AS PhysicalAddress, PHYSICALCITY AS PhysicalCityCode, CITY AS PhysicalCityName,
           PHYSICALZIPCODE AS PhysicalZipCode, COUNTYCD AS CountyCode, MUNICIPALITY AS Municipality,
           FSAUTHORIZATIONNUMBER AS FsAuthorizationNumber, CURRENTSTATUS AS CurrentStatus, STAMPNUMBER AS StampNumber,
           NAME AS Name, STATUS AS Status, STATUS AS StatusCode, STORETYPEID AS StoreTypeId, EMAILADDRESS AS Email,
           FAXNBR AS FaxNumber, PEERGROUPDESCRIPTION AS PeerGroup, CORPORATEPARENTNAME AS CorporateParent,
           PHYSICALSTATECD AS PhysicalStateCode, MAILINGADDRESS AS MailingAddress, MAILINGCITY AS MailingCityName,
           MAILINGSTATECD AS MailingStateCode, MAILINGZIPCODE AS MailingZipCode
    FROM #found ORDER BY TRADENAME, VENDORID;
IF @pReturnScheduleTrainingColumns = 1
    SELECT t.VendorId, t.TradeName AS VendorName, t.PhysicalAddress1, t.PhysicalAddress2, t.StoreType, t.PeerGroup, t.Status,
           t.County, t.City, t.ZipCode, t.AgencyId, t.StateCode
    FROM V_VENDOR_TRAINING_LISTITEMS t WHERE t.VendorId IN (SELECT VENDORID FROM #found) ORDER BY t.TradeName, t.VendorId;
IF @pReturnCorporateParentColumns = 1
    SELECT cp.CORPORATEPARENTID, cp.NAME, ma.Address1 AS MAILINGADDRESS1, ma.Address2 AS MAILINGADDRESS2, ma.City AS MAILINGCITY,
           ma.StateCd AS MAILINGSTATECD, ma.ZIPCode AS MAILINGZIPCODE, cp.TELEPHONE, cp.FEDERALTAXNUMBER,
           ag.Title AS AUTHORIZEDAGENTTITLE, ag.Salutation AS AUTHORIZEDAGENTSALUTATION, ag.LastName AS AUTHORIZEDAGENTLASTNAME,
           ag.FirstName AS AUTHORIZEDAGENTFIRSTNAME, cp.USECORPPARENTBANKACCOUNT, cp.BANKNAME, cp.BANKTRANSITNUMBER,
           cp.BANKACCOUNTNUMBER, ba.Address1 AS BANKSTMTMAILINGADDRESS1, ba.Address2 AS BANKSTMTMAILINGADDRESS2,
           ba.City AS BANKSTMTMAILINGCITY, ba.StateCd AS BANKSTMTMAILINGSTATECD, ba.ZIPCode AS BANKSTMTMAILINGZIPCODE,
           cp.UPDATERECORD, cp.CREATEUSERID, cp.CREATEDTTM, cp.MODIFYUSERID, cp.MODIFYDTTM, cp.EMAILADDRESS, cp.FAXNBR,
           cp.HEADQUARTERID
    FROM CORPORATEPARENT cp
    LEFT JOIN AddressCrossRef mx ON mx.TableName = 'CorpPrnt' AND mx.TableKey = CAST(cp.CORPORATEPARENTID AS varchar(10)) AND mx.AddressType = 'Mail'
    LEFT JOIN Address ma ON ma.AddressID = mx.AddressID
    LEFT JOIN AddressCrossRef bx ON bx.TableName = 'CorpPrnt' AND bx.TableKey = CAST(cp.CORPORATEPARENTID AS varchar(10)) AND bx.AddressType = 'Bank'
    LEFT JOIN Address ba ON ba.AddressID = bx.AddressID
    LEFT JOIN (SELECT x.TableKey, x.Title, c.Salutation, c.LastName, c.FirstName FROM ContactCrossRef x
               INNER JOIN Contact c ON c.ContactID = x.ContactID
               WHERE x.TableName = 'CorpPrnt' AND x.ContactType = 'AuthAgent') ag ON ag.TableKey = cp.CORPORATEPARENTID
    WHERE cp.CORPORATEPARENTID IN (SELECT CORPORATEPARENTID FROM #found)
       OR (@pCorporateParentIds IS NOT NULL AND ',' + @pCorporateParentIds + ',' LIKE '%,' + CAST(cp.CORPORATEPARENTID AS varchar(10)) + ',%')
    ORDER BY cp.NAME;
DROP TABLE #found;
