-- GetQUALATIAVendorExportList: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The rows of the EBT processor's vendor file (059 QUALATIAVendorFile.LoadDataset, sent by 041
-- BatchProcessManager.SendEbtBatchFiles as batch @BatchID), merged by position into dsQUALATIAVendorFile: the header
-- (the vendor file's transaction type and the WIC program id of EBTCONNECTIONINFO), then one row per vendor
-- authorized now or before (enrolled, on probation, pending disqualification: ActionCode '01', deactivated at the
-- end of its contract, else 9999-12-31; terminated or disqualified: '02', deactivated at its last status change),
-- with its physical and mailing addresses, corporate parent, the state's profile number and NIT, effective from its
-- contract start (else its authorization).
-- Parameters: @BatchID varchar(14)
SET NOCOUNT ON;
SELECT COALESCE((SELECT VALUE FROM EBTCONNECTIONINFO WHERE NAME = 'AuthVendorTransactionType'), '') AS TransactionType,
       COALESCE((SELECT VALUE FROM EBTCONNECTIONINFO WHERE NAME = 'WicProgramID'), '') AS WICProgramID;
SELECT CASE WHEN v.CURRENTSTATUS IN ('4', '5') THEN '02' ELSE '01' END AS ActionCode,
       v.VENDORID AS VendorID, COALESCE(v.TRADENAME, '') AS TradeName, CAST(COALESCE(v.PEERGROUP, 0) AS varchar(2)) AS PeerGroup,
       COALESCE(pa.Address1, '') AS SiteAddress1, COALESCE(pa.Address2, '') AS SiteAddress2, COALESCE(pa.City, '') AS SiteCity,
       COALESCE(pa.StateCd, '') AS SiteState, COALESCE(pa.ZIPCode, '') AS SiteZip, COALESCE(cp.NAME, '') AS CorporateName,
       '' AS ContactName, COALESCE(ma.Address1, '') AS MailingAddress1, COALESCE(ma.Address2, '') AS MailingAddress2,
       COALESCE(ma.City, '') AS MailingCity, COALESCE(ma.StateCd, '') AS MailingState, COALESCE(ma.ZIPCode, '') AS MailingZipCode,
       COALESCE(v.TELEPHONE, '') AS Telephone, '' AS ContactPhone,
       COALESCE((SELECT VALUE FROM EBTCONNECTIONINFO WHERE NAME = 'ProfileNum'), '') AS ProfileNumber,
       COALESCE((SELECT VALUE FROM EBTCONNECTIONINFO WHERE NAME = 'NIT'), '') AS NIT,
       COALESCE(v.CONTRACTSTARTDATE, v.AUTHORIZATIONDATE, v.CREATEDTTM, GETDATE()) AS EffectiveDate,
       CASE WHEN v.CURRENTSTATUS IN ('4', '5') THEN COALESCE(v.LASTSTATUSCHANGEDATE, GETDATE())
            ELSE COALESCE(v.CONTRACTENDDATE, '9999-12-31') END AS DeactivationDate,
       'N' AS CommissaryFlag, COALESCE(v.APLTYPE, '') AS APLType
FROM VENDOR v
LEFT JOIN AddressCrossRef px ON px.TableName = 'VENDOR' AND px.TableKey = v.VENDORID AND px.AddressType = 'Phys'
LEFT JOIN Address pa ON pa.AddressID = px.AddressID
LEFT JOIN AddressCrossRef mx ON mx.TableName = 'VENDOR' AND mx.TableKey = v.VENDORID AND mx.AddressType = 'Mail'
LEFT JOIN Address ma ON ma.AddressID = mx.AddressID
LEFT JOIN CORPORATEPARENT cp ON cp.CORPORATEPARENTID = v.CORPORATEPARENTID
WHERE v.CURRENTSTATUS IN ('3', '4', '5', '7', '8')
ORDER BY v.VENDORID;
