-- uspVendorGetSanctionPointTotal: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The sanction-point total of the monitoring on-site warning letter (064 LetterMailMergeGenerator.vltOnsiteWarning, 059
-- VendorManager.GetSanctionPointTotal, as of today): the sanction points of the events and follow-up activities of the
-- vendors @pVendorIDs (ids joined with commas) that are in force on @pStartDate (started by then, not yet past their
-- APPLYUPTO date).
-- Parameters: @pVendorIDs varchar(8000), @pStartDate datetime
SET NOCOUNT ON;
SELECT IFNULL(SUM(p.SANCTIONPOINTS), 0) AS SanctionPointTotal
FROM (SELECT e.VENDORID, e.SANCTIONPOINTS, e.STARTDATE, e.APPLYUPTO FROM EVENT e
      UNION ALL
      SELECT f.VENDORID, f.SANCTIONPOINTS, f.STARTDATE, f.APPLYUPTO FROM FOLLOWUPACTIVITY f) p
WHERE instr(',' || REPLACE(@pVendorIDs, ' ', '') || ',', ',' || CAST(CAST(p.VENDORID AS INTEGER) AS TEXT) || ',') > 0
  AND p.STARTDATE <= @pStartDate
  AND (p.APPLYUPTO IS NULL OR p.APPLYUPTO >= @pStartDate);
