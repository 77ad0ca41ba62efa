-- uspReportGetParticipationVsEnrollment: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from
-- this file. Participation against enrollment for three months (055 ParticipantManager.
-- GetParticipationVsEnrollmentReport): the month starting @pMonthStart (Participation, Enrollment), the month before
-- (Prior...) and the one before that (Closeout...). Participation counts the participants whose food benefits
-- (FOODINSTRUMENTSET) start in the month at the clinic; enrollment counts those with a certification (CERTCONTACT) at
-- the clinic in effect during the month (effective before its end, not ended or terminated before its start); the
-- percentage is participation per hundred enrolled, to one decimal.
-- Rows are totals per level of @pReportBy (StateOfficeReportEnum: 0 Agency, 1 State, 2 Clinic, 3 All, 4 Grantee,
-- 5 FoodCenter, 6 AllAgenciesAllSites; All gives the state, agency and clinic rows; agencies in no grantee are left
-- out of the grantee level), SortGroupValue ordering the levels. Filters as in uspReportGetParticipationList.
-- Parameters: @pMonthStart datetime, @pGranteeIDs varchar(8000), @pAgencyIDs varchar(8000), @pServiceSiteIDs varchar(8000), @pReportBy int
SET NOCOUNT ON;
SELECT CASE lv.Level WHEN 1 THEN 'State Total' WHEN 4 THEN 'Grantee Total' WHEN 0 THEN 'Agency Total' ELSE 'Clinic Total' END AS Description,
       CASE lv.Level WHEN 1 THEN 'All' WHEN 4 THEN CAST(x.XGranteeId AS varchar(10)) WHEN 0 THEN x.XAgencyName ELSE x.XServiceSiteName END AS SubDescription,
       CASE WHEN lv.Level = 4 THEN x.XGranteeId END AS GranteeId,
       CAST(NULL AS varchar(50)) AS GranteeName,
       CASE WHEN lv.Level IN (0, 2) THEN x.XAgencyId END AS AgencyId,
       CASE WHEN lv.Level IN (0, 2) THEN x.XAgencyName END AS AgencyName,
       CASE WHEN lv.Level = 2 THEN x.XServiceSiteId END AS ServiceSiteId,
       CASE WHEN lv.Level = 2 THEN x.XServiceSiteName END AS ServiceSiteName,
       lv.Sort AS SortGroupValue,
       SUM(x.CP) AS CloseoutParticipation, SUM(x.CE) AS CloseoutEnrollment,
       CASE WHEN SUM(x.CE) > 0 THEN ROUND(100.0 * SUM(x.CP) / SUM(x.CE), 1) ELSE 0 END AS CloseoutPercentParticipation,
       SUM(x.PP) AS PriorParticipation, SUM(x.PE) AS PriorEnrollment,
       CASE WHEN SUM(x.PE) > 0 THEN ROUND(100.0 * SUM(x.PP) / SUM(x.PE), 1) ELSE 0 END AS PriorPercentParticipation,
       SUM(x.P) AS Participation, SUM(x.E) AS Enrollment,
       CASE WHEN SUM(x.E) > 0 THEN ROUND(100.0 * SUM(x.P) / SUM(x.E), 1) ELSE 0 END AS PercentParticipation
FROM (SELECT s.AGENCYID AS XAgencyId, a.NAME AS XAgencyName, s.SERVICESITEID AS XServiceSiteId, s.SERVICESITENAME AS XServiceSiteName,
             (SELECT MIN(g.GRANTEEID) FROM GRANTEECLINIC g WHERE g.AGENCYID = s.AGENCYID) AS XGranteeId,
             (SELECT COUNT(DISTINCT f.STATEWICID) FROM FOODINSTRUMENTSET f
               WHERE f.AGENCYID = s.AGENCYID AND f.SERVICESITEID = s.SERVICESITEID
                 AND f.FIRSTUSEDATE >= DATEADD(month, -2, @pMonthStart) AND f.FIRSTUSEDATE < DATEADD(month, -1, @pMonthStart)) AS CP,
             (SELECT COUNT(DISTINCT c.STATEWICID) FROM CERTCONTACT c
               WHERE c.AGENCYID = s.AGENCYID AND c.SERVICESITEID = s.SERVICESITEID
                 AND c.CERTEFFECTIVEDATE < DATEADD(month, -1, @pMonthStart)
                 AND (c.CERTENDDATE IS NULL OR c.CERTENDDATE >= DATEADD(month, -2, @pMonthStart))
                 AND (c.CERTTERMDATE IS NULL OR c.CERTTERMDATE >= DATEADD(month, -2, @pMonthStart))) AS CE,
             (SELECT COUNT(DISTINCT f.STATEWICID) FROM FOODINSTRUMENTSET f
               WHERE f.AGENCYID = s.AGENCYID AND f.SERVICESITEID = s.SERVICESITEID
                 AND f.FIRSTUSEDATE >= DATEADD(month, -1, @pMonthStart) AND f.FIRSTUSEDATE < @pMonthStart) AS PP,
             (SELECT COUNT(DISTINCT c.STATEWICID) FROM CERTCONTACT c
               WHERE c.AGENCYID = s.AGENCYID AND c.SERVICESITEID = s.SERVICESITEID
                 AND c.CERTEFFECTIVEDATE < @pMonthStart
                 AND (c.CERTENDDATE IS NULL OR c.CERTENDDATE >= DATEADD(month, -1, @pMonthStart))
                 AND (c.CERTTERMDATE IS NULL OR c.CERTTERMDATE >= DATEADD(month, -1, @pMonthStart))) AS PE,
             (SELECT COUNT(DISTINCT f.STATEWICID) FROM FOODINSTRUMENTSET f
               WHERE f.AGENCYID = s.AGENCYID AND f.SERVICESITEID = s.SERVICESITEID
                 AND f.FIRSTUSEDATE >= @pMonthStart AND f.FIRSTUSEDATE < DATEADD(month, 1, @pMonthStart)) AS P,
             (SELECT COUNT(DISTINCT c.STATEWICID) FROM CERTCONTACT c
               WHERE c.AGENCYID = s.AGENCYID AND c.SERVICESITEID = s.SERVICESITEID
                 AND c.CERTEFFECTIVEDATE < DATEADD(month, 1, @pMonthStart)
                 AND (c.CERTENDDATE IS NULL OR c.CERTENDDATE >= @pMonthStart)
                 AND (c.CERTTERMDATE IS NULL OR c.CERTTERMDATE >= @pMonthStart)) AS E
      FROM SERVICESITE s
      JOIN AGENCY a ON a.AGENCYID = s.AGENCYID
      WHERE (@pAgencyIDs IS NULL OR instr(',' || @pAgencyIDs || ',', ',' || s.AGENCYID || ',') > 0)
        AND (@pServiceSiteIDs IS NULL OR instr(';' || @pServiceSiteIDs || ';', ';' || s.AGENCYID || ',' || s.SERVICESITEID || ';') > 0)
        AND (@pGranteeIDs IS NULL OR EXISTS (SELECT 1 FROM GRANTEECLINIC g WHERE g.AGENCYID = s.AGENCYID
                                             AND instr(',' || @pGranteeIDs || ',', ',' || g.GRANTEEID || ',') > 0))) x
JOIN (SELECT 1 AS Level, 0 AS Sort WHERE @pReportBy IN (1, 3, 6)
      UNION ALL SELECT 4, 1 WHERE @pReportBy = 4
      UNION ALL SELECT 0, 2 WHERE @pReportBy IN (0, 3, 6)
      UNION ALL SELECT 2, 3 WHERE @pReportBy IN (2, 3, 5, 6)) lv
WHERE lv.Level <> 4 OR x.XGranteeId IS NOT NULL
GROUP BY lv.Level, lv.Sort,
         CASE WHEN lv.Level = 4 THEN x.XGranteeId END,
         CASE WHEN lv.Level IN (0, 2) THEN x.XAgencyId END,
         CASE WHEN lv.Level = 2 THEN x.XServiceSiteId END
ORDER BY SortGroupValue, GranteeId, AgencyId, ServiceSiteId;
