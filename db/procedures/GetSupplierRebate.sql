-- GetSupplierRebate: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The month's redeemed rebate items that 049 SupplierRebate (the supplier rebate report, FinancialManagement's Fm4)
-- sums up: one row a paid food instrument item whose distribution item a rebate agreement names, paid from @startdate
-- to before @expireDate and issued within the agreement's dates (no compliance buys), with the rebate per unit of the
-- agreement's schedule in force at the month's end, the peer group's average and override price of the item (0 where
-- it has none) and the peer group's description. @supplierId 0 takes every supplier. @includeChecks takes paper checks
-- and vouchers (delivery system C, V), @includeEbt the others (E, D, S). The rows come in the order the report groups
-- them: agreement, participation month, distribution item, peer group.
-- Parameters: @supplierId int, @startdate date, @expireDate date, @includeChecks bit, @includeEbt bit
SET NOCOUNT ON;
SELECT RA.AGREEMENTID AS AgreementID, RA.SUPPLIERID AS SupplierID, S.SUPPLIERNAME AS SupplierName,
       M.PRODUCTID AS ProductID, M.PRODUCTDESC AS ProductDesc,
       FIS.PARTICIPATIONDATE AS ParticipationDate, FII.DISTRIBUTIONITEMID AS DistributionItemId,
       FI.PEERGROUP AS PeerGroup, P.DESCRIPTION AS Description,
       FI.DELIVERYSYSTEMTYPE AS DeliverySystemType, RAI.REBATEPERUNIT AS RebatePerUnit,
       ISNULL(PGFI.OVERRIDEPRICE, 0) AS OverRidePrice, ISNULL(PGFI.AVERAGEPRICE, 0) AS AveragePrice,
       FI.PAIDAMT AS PaidAmt, FII.ITEMQUANTITY AS ItemQuantity
FROM FOODINSTRUMENT FI
INNER JOIN FOODINSTRUMENTSET FIS ON FIS.FOODINSTRUMENTSETID = FI.FOODINSTRUMENTSETID
INNER JOIN FOODINSTRUMENTITEM FII ON FII.FOODINSTRUMENTID = FI.FOODINSTRUMENTID
INNER JOIN REBATEAGREEMENTITEMRX RX ON RX.DISTRIBUTIONITEMID = FII.DISTRIBUTIONITEMID
INNER JOIN REBATEAGREEMENT RA ON RA.SUPPLIERID = RX.SUPPLIERID AND RA.AGREEMENTID = RX.AGREEMENTID
INNER JOIN REBATEAGREEMENTITEM RAI ON RAI.SUPPLIERID = RX.SUPPLIERID AND RAI.AGREEMENTID = RX.AGREEMENTID
       AND RAI.SCHEDULEID = RX.SCHEDULEID AND RAI.PRODUCTID = RX.PRODUCTID
INNER JOIN REBATESCHEDULE RS ON RS.SUPPLIERID = RX.SUPPLIERID AND RS.AGREEMENTID = RX.AGREEMENTID AND RS.SCHEDULEID = RX.SCHEDULEID
INNER JOIN REBATEMFCTRPRODUCT M ON M.SUPPLIERID = RX.SUPPLIERID AND M.PRODUCTID = RX.PRODUCTID
INNER JOIN REBATESUPPLIER S ON S.SUPPLIERID = RA.SUPPLIERID
LEFT JOIN PEERGROUP P ON P.PEERGROUP = FI.PEERGROUP
LEFT JOIN PEERGROUPFOODITEM PGFI ON PGFI.PEERGROUP = FI.PEERGROUP AND PGFI.DISTRIBUTIONITEMID = FII.DISTRIBUTIONITEMID
WHERE (@supplierId = 0 OR RA.SUPPLIERID = @supplierId)
  AND FI.PAIDDATE >= @startdate AND FI.PAIDDATE < @expireDate
  AND FIS.ISSUEDDATE BETWEEN RA.EFFECTIVEDT AND RA.EXPIRATIONDT
  AND ISNULL(FIS.COMPLIANCEBUY, 'N') = 'N'
  AND ((@includeChecks = 1 AND FI.DELIVERYSYSTEMTYPE IN ('C', 'V'))
       OR (@includeEbt = 1 AND FI.DELIVERYSYSTEMTYPE IN ('E', 'D', 'S')))
  AND RS.ADJEFFECTIVEDT = (SELECT MAX(RS2.ADJEFFECTIVEDT) FROM REBATESCHEDULE RS2
                           WHERE RS2.SUPPLIERID = RX.SUPPLIERID AND RS2.AGREEMENTID = RX.AGREEMENTID
                             AND RS2.ADJEFFECTIVEDT < @expireDate)
ORDER BY RA.AGREEMENTID, FIS.PARTICIPATIONDATE, FII.DISTRIBUTIONITEMID, FI.PEERGROUP;
