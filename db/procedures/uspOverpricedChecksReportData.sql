-- uspOverpricedChecksReportData: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The Overpriced Checks report (050 OverpricedChecks.LoadData into dsOverpricedChecks.dtOverpricedChecks, from 062
-- frmStateOfficeReportList): the food instruments paid from @FromDate through @ToDate (PAIDDATE) for more than their
-- obligation (PAIDAMT over OBLIGATIONAMT), with the vendor, the participant and household, the issuing agency and
-- clinic, the instrument type and the amount over; by vendor, then paid date.
-- Parameters: @FromDate date, @ToDate date
SET NOCOUNT ON;
SELECT f.VENDORID AS VendorID, f.SERIALNO AS SerialNo, m.HOUSEHOLDID AS HouseholdID, s.STATEWICID AS StateWICID,
       s.AGENCYID AS AgencyID, s.SERVICESITEID AS ServiceSiteID, f.PAIDDATE AS PaidDate, f.FOODINSTRUMENTTYPE AS FoodType,
       f.PAIDAMT AS PaidAmt, f.OBLIGATIONAMT AS ObligationAmt, f.PAIDAMT - f.OBLIGATIONAMT AS AmtOver
FROM FOODINSTRUMENT f
JOIN FOODINSTRUMENTSET s ON s.FOODINSTRUMENTSETID = f.FOODINSTRUMENTSETID
LEFT JOIN MEMBER m ON m.STATEWICID = s.STATEWICID
WHERE date(f.PAIDDATE) BETWEEN date(@FromDate) AND date(@ToDate)
  AND f.PAIDAMT > IFNULL(f.OBLIGATIONAMT, 0)
ORDER BY f.VENDORID, f.PAIDDATE, f.SERIALNO;
