-- GetYtdParticipationAndOutlays: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The Year-to-Date Participation and Outlays report (062 frmStateOfficeReportList, into
-- dsYearToDateParticipationOutlays): for each grantee, agency, clinic, WIC category, amount breastfed and compliance
-- buy flag of the benefits issued (FOODINSTRUMENTSET) whose first day to use falls in the months @startMonthCCYYMM to
-- @endMonthCCYYMM (CCYYMM), the participants issued in each month of the federal year (OCTCOUNT..SEPCOUNT) and the
-- amounts paid on those benefits (OCTAmt..SEPAmt). @includeAll (the state) takes every grantee, agency and clinic;
-- otherwise a grantee (not 0), agency and clinic (not empty) that are given narrow it. @currentCCYYMM is the month
-- issuance is in (the report marks the months; the counts are the same).
-- Parameters: @startMonthCCYYMM char(6), @endMonthCCYYMM char(6), @currentCCYYMM char(6), @includeAll bit, @granteeId int, @agencyId varchar(3), @clinicId varchar(3)
SET NOCOUNT ON;
SELECT CAST(IFNULL(g.GRANTEEID, 0) AS varchar(10)) AS GranteeId, g.NAME AS GranteeName, a.AGENCYID AS AgencyId,
       a.NAME AS AgencyName, s.SERVICESITEID AS ClinicId, s.SERVICESITENAME AS ClinicName, f.WICSTATUS AS WICSTATUS,
       f.AMOUNTBREASTFED AS AMOUNTBREASTFED,
       COUNT(DISTINCT CASE WHEN f.M = 10 THEN f.STATEWICID END) AS OCTCOUNT,
       COUNT(DISTINCT CASE WHEN f.M = 11 THEN f.STATEWICID END) AS NOVCOUNT,
       COUNT(DISTINCT CASE WHEN f.M = 12 THEN f.STATEWICID END) AS DECCOUNT,
       COUNT(DISTINCT CASE WHEN f.M = 1 THEN f.STATEWICID END) AS JANCOUNT,
       COUNT(DISTINCT CASE WHEN f.M = 2 THEN f.STATEWICID END) AS FEBCOUNT,
       COUNT(DISTINCT CASE WHEN f.M = 3 THEN f.STATEWICID END) AS MARCOUNT,
       COUNT(DISTINCT CASE WHEN f.M = 4 THEN f.STATEWICID END) AS APRCOUNT,
       COUNT(DISTINCT CASE WHEN f.M = 5 THEN f.STATEWICID END) AS MAYCOUNT,
       COUNT(DISTINCT CASE WHEN f.M = 6 THEN f.STATEWICID END) AS JUNCOUNT,
       COUNT(DISTINCT CASE WHEN f.M = 7 THEN f.STATEWICID END) AS JULCOUNT,
       COUNT(DISTINCT CASE WHEN f.M = 8 THEN f.STATEWICID END) AS AUGCOUNT,
       COUNT(DISTINCT CASE WHEN f.M = 9 THEN f.STATEWICID END) AS SEPCOUNT,
       SUM(CASE WHEN f.M = 10 THEN f.PAID ELSE 0 END) AS OCTAmt,
       SUM(CASE WHEN f.M = 11 THEN f.PAID ELSE 0 END) AS NOVAmt,
       SUM(CASE WHEN f.M = 12 THEN f.PAID ELSE 0 END) AS DECAmt,
       SUM(CASE WHEN f.M = 1 THEN f.PAID ELSE 0 END) AS JANAmt,
       SUM(CASE WHEN f.M = 2 THEN f.PAID ELSE 0 END) AS FEBAmt,
       SUM(CASE WHEN f.M = 3 THEN f.PAID ELSE 0 END) AS MARAmt,
       SUM(CASE WHEN f.M = 4 THEN f.PAID ELSE 0 END) AS APRAmt,
       SUM(CASE WHEN f.M = 5 THEN f.PAID ELSE 0 END) AS MAYAmt,
       SUM(CASE WHEN f.M = 6 THEN f.PAID ELSE 0 END) AS JUNAmt,
       SUM(CASE WHEN f.M = 7 THEN f.PAID ELSE 0 END) AS JULAmt,
       SUM(CASE WHEN f.M = 8 THEN f.PAID ELSE 0 END) AS AUGAmt,
       SUM(CASE WHEN f.M = 9 THEN f.PAID ELSE 0 END) AS SEPAmt,
       CASE WHEN f.COMPLIANCEBUY = 'Y' THEN 0 ELSE 1 END AS WIC, IFNULL(f.COMPLIANCEBUY, 'N') AS COMPLIANCEBUY
FROM (SELECT x.*, CAST(strftime('%m', x.FIRSTUSEDATE) AS int) AS M,
             (SELECT IFNULL(SUM(i.PAIDAMT), 0) FROM FOODINSTRUMENT i WHERE i.FOODINSTRUMENTSETID = x.FOODINSTRUMENTSETID) AS PAID
      FROM FOODINSTRUMENTSET x
      WHERE strftime('%Y%m', x.FIRSTUSEDATE) >= @startMonthCCYYMM AND strftime('%Y%m', x.FIRSTUSEDATE) <= @endMonthCCYYMM) f
JOIN AGENCY a ON a.AGENCYID = f.AGENCYID
JOIN SERVICESITE s ON s.AGENCYID = f.AGENCYID AND s.SERVICESITEID = f.SERVICESITEID
LEFT JOIN GRANTEECLINIC gc ON gc.AGENCYID = f.AGENCYID
LEFT JOIN GRANTEE g ON g.GRANTEEID = gc.GRANTEEID
WHERE @includeAll = 1
   OR ((@granteeId = 0 OR gc.GRANTEEID = @granteeId) AND (IFNULL(@agencyId, '') = '' OR f.AGENCYID = @agencyId)
       AND (IFNULL(@clinicId, '') = '' OR f.SERVICESITEID = @clinicId))
GROUP BY g.GRANTEEID, g.NAME, a.AGENCYID, a.NAME, s.SERVICESITEID, s.SERVICESITENAME, f.WICSTATUS, f.AMOUNTBREASTFED, f.COMPLIANCEBUY
ORDER BY a.AGENCYID, s.SERVICESITEID, f.WICSTATUS, f.AMOUNTBREASTFED;
