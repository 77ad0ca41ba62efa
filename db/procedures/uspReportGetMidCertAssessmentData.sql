-- uspReportGetMidCertAssessmentData: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The Mid-Certification Assessment Report (055 ParticipantManager.GetMidCertAssessmentReportData into
-- MidCertAssessmentReportListItem, 062 ParticipantReportDialogs): the mid-certification assessments (MIDCERTIFICATION)
-- due from @pStartDate through @pEndDate of the members' certifications, by grantee, agency and clinic, with the
-- participant, household, authorized representative, telephones, the last date to use of the latest benefits, the
-- certification's dates and the assessment's due and completed dates. @pReturnDueMidCerts 1 keeps those not done and
-- not yet past due, @pReturnCompletedMidCerts 1 those done, @pReturnMissedMidCerts 1 those not done and past due.
-- Filters: comma lists of grantees, agencies and WIC statuses, clinics as "agency,clinic" pairs (one a line); NULL takes all.
-- Parameters: @pStartDate datetime, @pEndDate datetime, @pGranteeIDs varchar(8000), @pAgencyIDs varchar(8000), @pServiceSiteIDs varchar(8000), @pWicStatusIDs varchar(8000), @pReturnDueMidCerts bit, @pReturnCompletedMidCerts bit, @pReturnMissedMidCerts bit
SET NOCOUNT ON;
SELECT x.GranteeId, gr.NAME AS GranteeName, m.AGENCYID AS AgencyId, a.NAME AS AgencyName, m.SERVICESITEID AS ServiceSiteId,
       s.SERVICESITENAME AS ServiceSiteName, c.CERTWICSTATUS AS WicStatus, w.Description AS WicStatusDescription,
       m.HOUSEHOLDID AS HouseHoldId, m.STATEWICID AS StateWicId,
       RTRIM(ISNULL(m.LASTNAME, '')) || ', ' || ISNULL(m.FIRSTNAME, '') AS ParticipantName, m.DATEOFBIRTH AS DateOfBirth,
       CASE WHEN h.AUTHREPLASTNAME IS NULL THEN NULL ELSE RTRIM(h.AUTHREPLASTNAME) || ', ' || ISNULL(h.AUTHREPFIRSTNAME, '') END AS AuthRepName,
       h.TELEPHONE1 AS Telephone1, h.TELEPHONE2 AS Telephone2,
       (SELECT MAX(fs.LASTUSEDATE) FROM FOODINSTRUMENTSET fs WHERE fs.STATEWICID = m.STATEWICID) AS LastDateToUse,
       c.CERTEFFECTIVEDATE AS CertEffectiveDate, c.CERTENDDATE AS CertEndDate,
       mc.DueDate AS MidCertDueDate, mc.CompletedDate AS MidCertCompletedDate
FROM MIDCERTIFICATION mc
JOIN CERTCONTACT c ON c.CERTIFICATIONID = mc.CertificationID
JOIN MEMBER m ON m.STATEWICID = c.STATEWICID
JOIN (SELECT m2.STATEWICID, (SELECT MIN(g.GRANTEEID) FROM GRANTEECLINIC g WHERE g.AGENCYID = m2.AGENCYID) AS GranteeId FROM MEMBER m2) x
  ON x.STATEWICID = m.STATEWICID
LEFT JOIN GRANTEE gr ON gr.GRANTEEID = x.GranteeId
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
LEFT JOIN AGENCY a ON a.AGENCYID = m.AGENCYID
LEFT JOIN SERVICESITE s ON s.AGENCYID = m.AGENCYID AND s.SERVICESITEID = m.SERVICESITEID
LEFT JOIN WICSTATUS w ON w.WICSTATUS = c.CERTWICSTATUS
WHERE (@pStartDate IS NULL OR mc.DueDate >= @pStartDate)
  AND (@pEndDate IS NULL OR mc.DueDate < DATEADD(day, 1, @pEndDate))
  AND ((@pReturnDueMidCerts = 1 AND mc.CompletedDate IS NULL AND mc.DueDate >= CAST(GETDATE() AS date))
    OR (@pReturnCompletedMidCerts = 1 AND mc.CompletedDate IS NOT NULL)
    OR (@pReturnMissedMidCerts = 1 AND mc.CompletedDate IS NULL AND mc.DueDate < CAST(GETDATE() AS date)))
  AND (@pWicStatusIDs IS NULL OR instr(',' || @pWicStatusIDs || ',', ',' || c.CERTWICSTATUS || ',') > 0)
  AND (@pAgencyIDs IS NULL OR instr(',' || @pAgencyIDs || ',', ',' || m.AGENCYID || ',') > 0)
  AND (@pServiceSiteIDs IS NULL OR instr(';' || REPLACE(@pServiceSiteIDs, CHAR(13), ';') || ';', ';' || m.AGENCYID || ',' || m.SERVICESITEID || ';') > 0)
  AND (@pGranteeIDs IS NULL OR EXISTS (SELECT 1 FROM GRANTEECLINIC g WHERE g.AGENCYID = m.AGENCYID
                                       AND instr(',' || @pGranteeIDs || ',', ',' || g.GRANTEEID || ',') > 0))
ORDER BY m.AGENCYID, m.SERVICESITEID, mc.DueDate, ParticipantName;
