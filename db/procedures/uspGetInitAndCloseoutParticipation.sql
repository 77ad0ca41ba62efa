-- uspGetInitAndCloseoutParticipation: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The Initial and Closeout Participation report (050 InitAndClosoutParticipation.LoadData into
-- dsInitAndCloseoutParticipation.dtInitAndCloseoutParticipation, from 062 frmStateOfficeReportList): for the
-- participation month @ParticipationCYM (CCYYMM), by grantee (GRANTEECLINIC, GRANTEE; none where the agency has no
-- grantee), agency and clinic, the participants with benefits of that month (FOODINSTRUMENTSET PARTICIPATIONDATE, a
-- set with an instrument not voided): those whose set was issued by the month's end (the initial count), those counted
-- today (the closeout count, later issues included) and the difference.
-- Parameters: @ParticipationCYM char(6)
SET NOCOUNT ON;
SELECT CAST(g.GRANTEEID AS varchar(10)) AS GranteeID, g.NAME AS GranteeName, x.AGENCYID AS AgencyID, a.NAME AS AgencyName,
       x.SERVICESITEID AS ServiceSiteID, ss.SERVICESITENAME AS ServiceSiteName,
       COUNT(DISTINCT CASE WHEN strftime('%Y%m', x.ISSUEDDATE) <= @ParticipationCYM THEN x.STATEWICID END) AS MembersAtEndOfMonth,
       COUNT(DISTINCT x.STATEWICID) AS MembersToday,
       COUNT(DISTINCT x.STATEWICID) - COUNT(DISTINCT CASE WHEN strftime('%Y%m', x.ISSUEDDATE) <= @ParticipationCYM THEN x.STATEWICID END) AS Diff
FROM FOODINSTRUMENTSET x
LEFT JOIN AGENCY a ON a.AGENCYID = x.AGENCYID
LEFT JOIN SERVICESITE ss ON ss.AGENCYID = x.AGENCYID AND ss.SERVICESITEID = x.SERVICESITEID
LEFT JOIN GRANTEECLINIC gc ON gc.AGENCYID = x.AGENCYID
LEFT JOIN GRANTEE g ON g.GRANTEEID = gc.GRANTEEID
WHERE CAST(x.PARTICIPATIONDATE AS varchar(6)) = @ParticipationCYM
  AND EXISTS (SELECT 1 FROM FOODINSTRUMENT f WHERE f.FOODINSTRUMENTSETID = x.FOODINSTRUMENTSETID AND f.VOIDEDDATE IS NULL)
GROUP BY g.GRANTEEID, g.NAME, x.AGENCYID, a.NAME, x.SERVICESITEID, ss.SERVICESITENAME
ORDER BY g.GRANTEEID, x.AGENCYID, x.SERVICESITEID;
