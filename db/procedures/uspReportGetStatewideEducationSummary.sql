-- uspReportGetStatewideEducationSummary: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this
-- file. The Statewide Education Report (044 CaseLoadManager.GetStatewideEducationContacts into
-- StatewideEducationContactsListItem, 062 StatewideEducationReportInvoker): the certifications of the agencies of the
-- comma list @pAgencyIDs (empty or NULL takes all) that ended (their termination, else their end date) from @pStartDate
-- through @pEndDate, by agency, clinic, WIC status and whether the participant had the two nutrition education contacts
-- (EDUCATIONCONTACT, kept, neither a no-show nor refused) during the certification (Flag 'C') or not ('N'): how many, and
-- the latest end.
-- Parameters: @pAgencyIDs varchar(8000), @pStartDate datetime, @pEndDate datetime
SET NOCOUNT ON;
SELECT x.AGENCYID AS AgencyId, a.NAME AS AgencyName, x.SERVICESITEID AS ServiceSiteId, s.SERVICESITENAME AS ServiceSiteName,
       CASE WHEN x.CONTACTS >= 2 THEN 'C' ELSE 'N' END AS Flag, x.CERTWICSTATUS AS WicStatus,
       MAX(x.ENDED) AS CertEndDate, COUNT(*) AS ParticipantCount
FROM (SELECT c.AGENCYID, c.SERVICESITEID, c.CERTWICSTATUS, ISNULL(c.CERTTERMDATE, c.CERTENDDATE) AS ENDED,
             (SELECT COUNT(*) FROM EDUCATIONCONTACT e WHERE e.STATEWICID = c.STATEWICID
                 AND e.CONTACTDATE >= c.CERTSTARTDATE AND e.CONTACTDATE < DATEADD(day, 1, ISNULL(c.CERTTERMDATE, c.CERTENDDATE))
                 AND ISNULL(e.NOSHOW, 'N') <> 'Y' AND ISNULL(e.REFUSED, 'N') <> 'Y') AS CONTACTS
      FROM CERTCONTACT c
      WHERE ISNULL(c.CERTTERMDATE, c.CERTENDDATE) >= @pStartDate
        AND ISNULL(c.CERTTERMDATE, c.CERTENDDATE) < DATEADD(day, 1, @pEndDate)
        AND (ISNULL(@pAgencyIDs, '') = '' OR instr(',' || @pAgencyIDs || ',', ',' || c.AGENCYID || ',') > 0)) x
LEFT JOIN AGENCY a ON a.AGENCYID = x.AGENCYID
LEFT JOIN SERVICESITE s ON s.AGENCYID = x.AGENCYID AND s.SERVICESITEID = x.SERVICESITEID
GROUP BY x.AGENCYID, a.NAME, x.SERVICESITEID, s.SERVICESITENAME, CASE WHEN x.CONTACTS >= 2 THEN 'C' ELSE 'N' END, x.CERTWICSTATUS
ORDER BY x.AGENCYID, x.SERVICESITEID, x.CERTWICSTATUS, 5;
