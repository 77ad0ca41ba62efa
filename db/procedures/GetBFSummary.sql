-- GetBFSummary: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The Breastfeeding Summary report (042 BreastFeedingManager.GetBFSummaryReportItems, from 062
-- frmReportDialogAgencyClinicMonthYear): for each clinic, its infant members (WICSTATUS 'I') certified in the month
-- @yearMonth (CCYYMM: certification begun by the month's end, not terminated before it began), how many of them are
-- breastfed (CHILD CURRENTLYBREASTFED 'Y') and fully breastfed (AMOUNTBREASTFEEDING '1'), and the percentages: fully
-- breastfed of all infants, fully breastfed of the breastfed ones, breastfed of all infants (0 where there are none).
-- @agencyId and @clinicId NULL take every agency or clinic; the caller always passes 0 as @option, which is not read.
-- Parameters: @yearMonth int, @option int, @agencyId varchar(3), @clinicId varchar(3)
SET NOCOUNT ON;
SELECT x.AGENCYID, x.AGENCYNAME, x.CLINICID, x.CLINICNAME, COUNT(*) AS TOTALINFANTS, SUM(x.BF) AS TOTALBREASTFEEDING,
       SUM(x.FB) AS TotalInfantsExclusivelyBF,
       ROUND(100.0 * SUM(x.FB) / COUNT(*), 2) AS INFANTSEXCLUSIVELYBFPERCENT,
       CASE WHEN SUM(x.BF) = 0 THEN 0 ELSE ROUND(100.0 * SUM(x.FB) / SUM(x.BF), 2) END AS BFINFANTSEXCLUSIVELYBREASTFEDPERCENT,
       ROUND(100.0 * SUM(x.BF) / COUNT(*), 2) AS BFINFANTSPERCENT
FROM (SELECT a.AGENCYID AS AGENCYID, a.NAME AS AGENCYNAME, s.SERVICESITEID AS CLINICID, s.SERVICESITENAME AS CLINICNAME,
             CASE WHEN c.CURRENTLYBREASTFED = 'Y' THEN 1 ELSE 0 END AS BF,
             CASE WHEN c.CURRENTLYBREASTFED = 'Y' AND c.AMOUNTBREASTFEEDING = '1' THEN 1 ELSE 0 END AS FB
      FROM MEMBER m
      JOIN AGENCY a ON a.AGENCYID = m.AGENCYID
      JOIN SERVICESITE s ON s.AGENCYID = m.AGENCYID AND s.SERVICESITEID = m.SERVICESITEID
      LEFT JOIN CHILD c ON c.STATEWICID = m.STATEWICID
      WHERE m.WICSTATUS = 'I' AND CAST(strftime('%Y%m', m.CERTSTARTDATE) AS INTEGER) <= @yearMonth
        AND (m.TERMINATEDDATE IS NULL OR CAST(strftime('%Y%m', m.TERMINATEDDATE) AS INTEGER) >= @yearMonth)
        AND (@agencyId IS NULL OR m.AGENCYID = @agencyId) AND (@clinicId IS NULL OR m.SERVICESITEID = @clinicId)) x
GROUP BY x.AGENCYID, x.AGENCYNAME, x.CLINICID, x.CLINICNAME
ORDER BY x.AGENCYID, x.CLINICID;
