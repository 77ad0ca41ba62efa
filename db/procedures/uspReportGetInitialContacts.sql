-- uspReportGetInitialContacts: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The initial contacts report (055 ParticipantManager.GetInitialContactsReportData): one row per INITIALCONTACT made
-- from @pFromDate through the day @pToDate, at the participant's agency and clinic, with the effective date of the
-- certification it led to, the days from contact to that date (the processing standard) and the contact type
-- (REFERENCEDICTIONARY 'INITIALCONTACTTYPE'). Filters, each left out when NULL: @pGranteeIDs, @pAgencyIDs and
-- @pWICCategoryIDs are comma-separated, @pServiceSiteIDs is a ';'-separated list of 'AgencyId,ServiceSiteId' keys.
-- Parameters: @pFromDate datetime, @pToDate datetime, @pGranteeIDs varchar(8000), @pAgencyIDs varchar(8000), @pServiceSiteIDs varchar(8000), @pWICCategoryIDs varchar(8000)
SET NOCOUNT ON;
SELECT m.AGENCYID AS AgencyId, a.NAME AS AgencyName,
       m.SERVICESITEID AS ServiceSiteId, s.SERVICESITENAME AS ServiceSiteName,
       (SELECT MIN(g.GRANTEEID) FROM GRANTEECLINIC g WHERE g.AGENCYID = m.AGENCYID) AS GranteeId,
       CAST(NULL AS varchar(50)) AS GranteeName,
       ic.WICStatus AS WicStatus, w.Description AS WicStatusDescription,
       m.HOUSEHOLDID AS HouseholdId, ic.STATEWICID AS StateWicId,
       ic.INITIALCONTACTDATE AS InitialContactDate, ic.FIRSTAPPOINTMENTOFFEREDDATE AS FirstApptOfferedDate,
       c.CERTEFFECTIVEDATE AS CertEffectiveDate, ic.INITIALMIGRANT AS MigrantInitialContact,
       DATEDIFF(day, ic.INITIALCONTACTDATE, c.CERTEFFECTIVEDATE) AS ProcessStandardDays,
       t.DESCRIPTION AS InitialContactType, ic.COMMENTS AS Comments
FROM INITIALCONTACT ic
JOIN MEMBER m ON m.STATEWICID = ic.STATEWICID
JOIN AGENCY a ON a.AGENCYID = m.AGENCYID
JOIN SERVICESITE s ON s.AGENCYID = m.AGENCYID AND s.SERVICESITEID = m.SERVICESITEID
LEFT JOIN CERTCONTACT c ON c.CERTIFICATIONID = ic.CERTIFICATIONID
LEFT JOIN WICSTATUS w ON w.WICSTATUS = ic.WICStatus
LEFT JOIN REFERENCEDICTIONARY t ON t.CATEGORY = 'INITIALCONTACTTYPE' AND t.EXTERNALID = CAST(ic.INITIALCONTACTTYPEID AS varchar(10))
WHERE (@pFromDate IS NULL OR ic.INITIALCONTACTDATE >= @pFromDate)
  AND (@pToDate IS NULL OR ic.INITIALCONTACTDATE < DATEADD(day, 1, @pToDate))
  AND (@pWICCategoryIDs IS NULL OR instr(',' || @pWICCategoryIDs || ',', ',' || ic.WICStatus || ',') > 0)
  AND (@pAgencyIDs IS NULL OR instr(',' || @pAgencyIDs || ',', ',' || m.AGENCYID || ',') > 0)
  AND (@pServiceSiteIDs IS NULL OR instr(';' || @pServiceSiteIDs || ';', ';' || m.AGENCYID || ',' || m.SERVICESITEID || ';') > 0)
  AND (@pGranteeIDs IS NULL OR EXISTS (SELECT 1 FROM GRANTEECLINIC g WHERE g.AGENCYID = m.AGENCYID
                                       AND instr(',' || @pGranteeIDs || ',', ',' || g.GRANTEEID || ',') > 0))
ORDER BY AgencyId, ServiceSiteId, InitialContactDate, StateWicId;
