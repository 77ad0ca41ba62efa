-- uspDirectShipmentGetOrderNotifications: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from
-- this file. The order and receipt of a direct shipment (050 FoodInstrumentsManager.GetDirectShipmentOrderNotifications,
-- from 009 CheckProcess.PrintDirectShipOrdersAndReceipts after an issuance): each item of a food instrument issued for
-- direct shipment (DELIVERYSYSTEMTYPE 'S'), with its participant, her household's telephone, the ship-to address kept on
-- the instrument and the distribution item, in the columns of DirectShipmentNotificationItemMapping. @pSerialNumber
-- narrows it to one instrument; @pViewSelectColumns (the caller's column list) is not needed here.
-- Parameters: @pSerialNumber varchar(8), @pViewSelectColumns varchar(8000)
SET NOCOUNT ON;
SELECT s.STATEWICID AS StateWicID, s.ISSUEDDATE AS IssuedDate, fi.DELIVERYSYSTEMTYPE AS DeliverySystemType,
       m.FIRSTNAME AS ParticipantFirstName, m.MIDDLEINITIAL AS ParticipantMiddleName, m.LASTNAME AS ParticipantLastName,
       h.TELEPHONE1 AS ParticipantPhone, fi.ShipToAddress AS ShipToAddress, '' AS ShipToAddress2,
       fi.ShipToCity AS ShipToCity, fi.ShipToStateCD AS ShipToStateCD, fi.ShipToZIPCode AS ShipToZIPCode,
       fi.SERIALNO AS SerialNumber, i.DISTRIBUTIONITEMID AS ItemID, d.DESCRIPTION AS ItemDescription,
       i.ITEMQUANTITY AS ItemQuantity
FROM FOODINSTRUMENT fi
JOIN FOODINSTRUMENTSET s ON s.FOODINSTRUMENTSETID = fi.FOODINSTRUMENTSETID
JOIN FOODINSTRUMENTITEM i ON i.FOODINSTRUMENTID = fi.FOODINSTRUMENTID
LEFT JOIN FOODDISTRIBUTIONITEM d ON d.DISTRIBUTIONITEMID = i.DISTRIBUTIONITEMID
LEFT JOIN MEMBER m ON m.STATEWICID = s.STATEWICID
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
WHERE fi.DELIVERYSYSTEMTYPE = 'S' AND (@pSerialNumber IS NULL OR fi.SERIALNO = @pSerialNumber);
