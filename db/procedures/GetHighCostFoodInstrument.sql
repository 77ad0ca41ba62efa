-- GetHighCostFoodInstrument: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The High Cost Food Instruments report (059 HighCostFoodInstruments.GetDataset, from 040 frmVendorReports): each food
-- instrument paid from @startDate up to @expireDate at a vendor at or above the state's percent of its peer group's
-- maximum price for its type (STATEBUSINESSRULES VNDR_HICOST_FI_PERCENT_MAX_AMT, PEERGROUPFOODINSTTYPEPRICE), of the
-- vendors with at least VNDR_HICOST_FI_MIN_NO_FI_PER_VNDR such instruments, with the amount and percent above the average.
-- Parameters: @startDate date, @expireDate date
SET NOCOUNT ON;
SELECT CAST(fi.PEERGROUP AS varchar(2)) AS PEERGROUP, pg.DESCRIPTION AS PEERGROUPDESC, fi.VENDORID, v.TRADENAME, fi.SERIALNO,
       fi.FOODINSTRUMENTTYPE, p.PRICE, p.AVGPRICE, fi.PAIDAMT, fi.PAIDAMT - p.AVGPRICE AS AMTOVERPEERGROUPAVG,
       CASE WHEN p.AVGPRICE > 0 THEN (fi.PAIDAMT - p.AVGPRICE) * 100 / p.AVGPRICE ELSE 0 END AS PERCENTABOVEPEERGROUPAVERAGE
INTO #HighCost
FROM FOODINSTRUMENT fi
JOIN VENDOR v ON v.VENDORID = fi.VENDORID
JOIN PEERGROUP pg ON pg.PEERGROUP = fi.PEERGROUP
JOIN PEERGROUPFOODINSTTYPEPRICE p ON p.FOODINSTRUMENTTYPE = fi.FOODINSTRUMENTTYPE AND p.PEERGROUP = fi.PEERGROUP
WHERE fi.PAIDDATE >= @startDate AND fi.PAIDDATE < @expireDate
  AND fi.PAIDAMT >= p.PRICE * (SELECT CAST(VALUE AS decimal(18,2)) FROM STATEBUSINESSRULES WHERE CATEGORYID = 'VNDR_HICOST_FI_PERCENT_MAX_AMT') / 100;
SELECT h.* FROM #HighCost h
WHERE (SELECT COUNT(*) FROM #HighCost c WHERE c.VENDORID = h.VENDORID) >= (SELECT CAST(VALUE AS int) FROM STATEBUSINESSRULES WHERE CATEGORYID = 'VNDR_HICOST_FI_MIN_NO_FI_PER_VNDR')
ORDER BY h.PEERGROUP, h.VENDORID, h.SERIALNO;
DROP TABLE #HighCost;
