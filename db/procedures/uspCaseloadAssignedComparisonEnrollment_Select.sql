-- uspCaseloadAssignedComparisonEnrollment_Select: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The Caseload Assigned Comparison - Enrollment report by agency (044 CaseloadAssignedCompEnroll
-- .LoadCaseloadAssignedComparisonEnroll into dsCaseloadAssignedComparisonEnroll.CaseloadAssignedCompEnroll, from 062
-- frmStateOfficeReportList): for each month of the federal fiscal year that begins in October of @FiscalYearStartCYM
-- (CCYYMM; columns OCT through SEP, DECC for December), up to @ReportStopCYM, the participants enrolled (a certification, CERTCONTACT, that covers part of the month and was not ended before it, counted under its priority and WIC status), by agency (and clinic where
-- @ByClinic is 'Y'; else the clinic columns are empty), priority and WIC status; TYPE 1 (the rows are counts); the
-- caseload assigned to the agency or clinic (ASSIGNEDCASELOAD, ASSIGNEDCASELOADSS) and to the status
-- (STATUSASSIGNEDCASELOAD, STATUSASSIGNEDCASELOADSS), 0 where none is kept.
-- Parameters: @FiscalYearStartCYM varchar(6), @ReportStopCYM varchar(6), @ByClinic varchar(6)
SET NOCOUNT ON;
SELECT e.AGENCYID AS AgencyId, a.NAME AS NAME, e.SSID AS SERVICESITEID, ss.SERVICESITENAME AS SERVICESITENAME,
       e.PRIORITY, e.WICSTATUS,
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
       1 AS TYPE,
       IFNULL(CASE WHEN @ByClinic = 'Y' THEN (SELECT t.TOTALASSIGNEDCASELOAD FROM ASSIGNEDCASELOADSS t WHERE t.AGENCYID = e.AGENCYID AND t.SERVICESITEID = e.SSID)
                   ELSE (SELECT t.TOTALASSIGNEDCASELOAD FROM ASSIGNEDCASELOAD t WHERE t.AGENCYID = e.AGENCYID) END, 0) AS CASELOADASSIGNED,
       IFNULL(CASE WHEN @ByClinic = 'Y' THEN (SELECT t.ASSIGNEDCASELOAD FROM STATUSASSIGNEDCASELOADSS t WHERE t.AGENCYID = e.AGENCYID AND t.SERVICESITEID = e.SSID AND t.WICSTATUS = e.WICSTATUS)
                   ELSE (SELECT t.ASSIGNEDCASELOAD FROM STATUSASSIGNEDCASELOAD t WHERE t.AGENCYID = e.AGENCYID AND t.WICSTATUS = e.WICSTATUS) END, 0) AS WICSTATUSCASELOADASSIGNED
FROM (SELECT x.AGENCYID, CASE WHEN @ByClinic = 'Y' THEN x.SERVICESITEID ELSE '' END AS SSID, x.PRIORITY, x.WICSTATUS, x.STATEWICID, x.K
      FROM (SELECT c.AGENCYID, c.SERVICESITEID, c.CERTASSIGNEDPRIORITY AS PRIORITY, c.CERTWICSTATUS AS WICSTATUS, c.STATEWICID, k.K
      FROM CERTCONTACT c
      JOIN (SELECT 0 AS K UNION ALL SELECT 1 UNION ALL SELECT 2 UNION ALL SELECT 3 UNION ALL SELECT 4 UNION ALL SELECT 5 UNION ALL SELECT 6 UNION ALL SELECT 7 UNION ALL SELECT 8 UNION ALL SELECT 9 UNION ALL SELECT 10 UNION ALL SELECT 11) k ON strftime('%Y%m', date(substr(@FiscalYearStartCYM, 1, 4) || '-10-01', '+' || k.K || ' months')) <= @ReportStopCYM
      WHERE date(c.CERTSTARTDATE) <= date(date(substr(@FiscalYearStartCYM, 1, 4) || '-10-01', '+' || k.K || ' months'), '+1 months', '-1 day')
        AND date(IFNULL(c.CERTTERMDATE, c.CERTENDDATE)) >= date(substr(@FiscalYearStartCYM, 1, 4) || '-10-01', '+' || k.K || ' months')) x) e
LEFT JOIN AGENCY a ON a.AGENCYID = e.AGENCYID
LEFT JOIN SERVICESITE ss ON ss.AGENCYID = e.AGENCYID AND ss.SERVICESITEID = e.SSID
GROUP BY e.AGENCYID, a.NAME, e.SSID, ss.SERVICESITENAME, e.PRIORITY, e.WICSTATUS
ORDER BY e.AGENCYID, e.SSID, e.PRIORITY, e.WICSTATUS;
