-- uspStateCaseloadAssignedComparisonParticipation_Select: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The statewide part of the Caseload Assigned Comparison - Reported Participation report (044 CaseloadAssignedCompEnroll
-- .LoadCaseloadAssignedComparisonEnroll into dsCaseloadAssignedComparisonEnroll.CaseloadAssignedCompEnrollState):
-- for each month of the federal fiscal year that begins in October of @FiscalYearStartCYM (columns OCT through SEP,
-- DECC for December), up to @ReportStopCYM, the participants reported (with a benefit set of that participation month holding an instrument not voided, under the set's priority and WIC status) statewide, by priority and WIC status; TYPE '1' (counts); the
-- state's caseload assigned (all agencies' ASSIGNEDCASELOAD, or the clinics' ASSIGNEDCASELOADSS where @ByClinic is 'Y')
-- and that of the status (STATUSASSIGNEDCASELOAD / STATUSASSIGNEDCASELOADSS summed).
-- Parameters: @FiscalYearStartCYM varchar(6), @ReportStopCYM varchar(6), @ByClinic varchar(1)
SET NOCOUNT ON;
SELECT e.PRIORITY, e.WICSTATUS,
       COUNT(DISTINCT CASE WHEN e.K = 0 THEN e.STATEWICID END) AS OCT,
       COUNT(DISTINCT CASE WHEN e.K = 1 THEN e.STATEWICID END) AS NOV,
       COUNT(DISTINCT CASE WHEN e.K = 2 THEN e.STATEWICID END) AS DECC,
       COUNT(DISTINCT CASE WHEN e.K = 3 THEN e.STATEWICID END) AS JAN,
       COUNT(DISTINCT CASE WHEN e.K = 4 THEN e.STATEWICID END) AS FEB,
       COUNT(DISTINCT CASE WHEN e.K = 5 THEN e.STATEWICID END) AS MAR,
       COUNT(DISTINCT CASE WHEN e.K = 6 THEN e.STATEWICID END) AS APR,
       COUNT(DISTINCT CASE WHEN e.K = 7 THEN e.STATEWICID END) AS MAY,
       COUNT(DISTINCT CASE WHEN e.K = 8 THEN e.STATEWICID END) AS JUN,
       COUNT(DISTINCT CASE WHEN e.K = 9 THEN e.STATEWICID END) AS JUL,
       COUNT(DISTINCT CASE WHEN e.K = 10 THEN e.STATEWICID END) AS AUG,
       COUNT(DISTINCT CASE WHEN e.K = 11 THEN e.STATEWICID END) AS SEP,
       '1' AS TYPE,
       IFNULL(CASE WHEN @ByClinic = 'Y' THEN (SELECT SUM(t.TOTALASSIGNEDCASELOAD) FROM ASSIGNEDCASELOADSS t)
                   ELSE (SELECT SUM(t.TOTALASSIGNEDCASELOAD) FROM ASSIGNEDCASELOAD t) END, 0) AS CASELOADASSIGNED,
       IFNULL(CASE WHEN @ByClinic = 'Y' THEN (SELECT SUM(t.ASSIGNEDCASELOAD) FROM STATUSASSIGNEDCASELOADSS t WHERE t.WICSTATUS = e.WICSTATUS)
                   ELSE (SELECT SUM(t.ASSIGNEDCASELOAD) FROM STATUSASSIGNEDCASELOAD t WHERE t.WICSTATUS = e.WICSTATUS) END, 0) AS WICSTATUSCASELOADASSIGNED
FROM (SELECT s.AGENCYID, s.SERVICESITEID, s.PRIORITY, s.WICSTATUS, s.STATEWICID, k.K
      FROM FOODINSTRUMENTSET s
      JOIN (SELECT 0 AS K UNION ALL SELECT 1 UNION ALL SELECT 2 UNION ALL SELECT 3 UNION ALL SELECT 4 UNION ALL SELECT 5 UNION ALL SELECT 6 UNION ALL SELECT 7 UNION ALL SELECT 8 UNION ALL SELECT 9 UNION ALL SELECT 10 UNION ALL SELECT 11) k ON strftime('%Y%m', date(substr(@FiscalYearStartCYM, 1, 4) || '-10-01', '+' || k.K || ' months')) = CAST(s.PARTICIPATIONDATE AS varchar(6)) AND strftime('%Y%m', date(substr(@FiscalYearStartCYM, 1, 4) || '-10-01', '+' || k.K || ' months')) <= @ReportStopCYM
      WHERE EXISTS (SELECT 1 FROM FOODINSTRUMENT f WHERE f.FOODINSTRUMENTSETID = s.FOODINSTRUMENTSETID AND f.VOIDEDDATE IS NULL)) e
GROUP BY e.PRIORITY, e.WICSTATUS
ORDER BY e.PRIORITY, e.WICSTATUS;
