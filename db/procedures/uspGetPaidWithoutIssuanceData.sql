-- uspGetPaidWithoutIssuanceData: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The Paid Without Issuance report (050 FoodInstrumentsManager.GetListOfPaidItemsWithoutIssuanceMN into
-- dsPaidWithoutIssuance, from 062 frmStateOfficeReportList): the food instruments paid from @FromDate through @ToDate
-- (PAIDDATE) that no benefit set issued (no FOODINSTRUMENTSET of theirs), with the vendor who took them (VENDOR).
-- Parameters: @FromDate date, @ToDate date
SET NOCOUNT ON;
SELECT f.SERIALNO AS SerialNo, f.PAIDDATE AS PaidDate, f.PAIDAMT AS PaidAmt, f.PRESENTMENTAMT AS PresentmentAmt,
       f.STAMPNUMBER AS StampNumber, f.VENDORID AS VendorID, v.TRADENAME AS VendorName
FROM FOODINSTRUMENT f
LEFT JOIN VENDOR v ON v.VENDORID = f.VENDORID
WHERE date(f.PAIDDATE) BETWEEN date(@FromDate) AND date(@ToDate)
  AND NOT EXISTS (SELECT 1 FROM FOODINSTRUMENTSET s WHERE s.FOODINSTRUMENTSETID = f.FOODINSTRUMENTSETID)
ORDER BY f.PAIDDATE, f.SERIALNO;
