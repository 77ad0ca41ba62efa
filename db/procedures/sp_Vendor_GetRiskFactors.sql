-- sp_Vendor_GetRiskFactors: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The values of the automatic high-risk criteria, a row a vendor and criterion, over @StartDate through the day @EndDate
-- (059 VendorManager.GetHighRiskValues, which fills dsVendorHighRiskResults.Results: VendorID, TIP, Value; 064
-- frmHiRisk_Analysis asks once for each included criterion ticked Auto Assign, @Tests its Tip between commas: ',R1,').
-- The criteria the state has (HighRiskCriteria): R1, the vendor's average paid amount per food instrument redeemed
-- (FOODINSTRUMENT PAIDDATE in the period) as a percent of its peer group's; C1, the complaints logged against the vendor
-- (events of type 3, EventsTypeEnum.Complaint, started in the period), 0 for a vendor with none.
-- Parameters: @StartDate date, @EndDate date, @Tests varchar
SET NOCOUNT ON;
SELECT r.VENDORID AS VendorID, 'R1' AS TIP, CAST(ROUND(r.AvgPaid * 100.0 / p.AvgPaid, 0) AS decimal(18,2)) AS Value
FROM (SELECT f.VENDORID, v.PEERGROUP, AVG(f.PAIDAMT) AS AvgPaid
      FROM FOODINSTRUMENT f
      JOIN VENDOR v ON v.VENDORID = f.VENDORID
      WHERE f.PAIDDATE >= @StartDate AND f.PAIDDATE < DATEADD(day, 1, @EndDate) AND f.PAIDAMT IS NOT NULL
      GROUP BY f.VENDORID, v.PEERGROUP) r
JOIN (SELECT v.PEERGROUP, AVG(f.PAIDAMT) AS AvgPaid
      FROM FOODINSTRUMENT f
      JOIN VENDOR v ON v.VENDORID = f.VENDORID
      WHERE f.PAIDDATE >= @StartDate AND f.PAIDDATE < DATEADD(day, 1, @EndDate) AND f.PAIDAMT IS NOT NULL
      GROUP BY v.PEERGROUP) p ON p.PEERGROUP = r.PEERGROUP
WHERE CHARINDEX(',R1,', @Tests) > 0 AND p.AvgPaid > 0
UNION ALL
SELECT v.VENDORID AS VendorID, 'C1' AS TIP, CAST(COUNT(e.EVENTID) AS decimal(18,2)) AS Value
FROM VENDOR v
LEFT JOIN EVENT e ON e.VENDORID = v.VENDORID AND e.TYPE = 3
     AND e.STARTDATE >= @StartDate AND e.STARTDATE < DATEADD(day, 1, @EndDate)
WHERE CHARINDEX(',C1,', @Tests) > 0
GROUP BY v.VENDORID;
