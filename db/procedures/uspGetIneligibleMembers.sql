-- uspGetIneligibleMembers: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The clinic report list's Ineligibility report (062 frmClinicReportDialog, 055 ParticipantManager.GetIneligibleMembers):
-- for agency @pAgencyId and its clinics @pServiceSiteIds (ids joined with commas), how many certifications were found
-- ineligible (CERTCONTACT CERTINELIGIBLEDATE) from @pFromDate to @pToDate, by clinic, reason (RSNINELIG) and WIC
-- category, with the agency's and the clinic's names.
-- Parameters: @pServiceSiteIds varchar(8000), @pAgencyId varchar(3), @pFromDate datetime, @pToDate datetime
SET NOCOUNT ON;
SELECT c.AGENCYID, a.NAME, c.SERVICESITEID AS CLINICID, s.SERVICESITENAME AS CLINICNAME,
       IFNULL(r.DESCRIPTION, c.CERTINELIGIBLEREASON) AS INELIGIBILITYREASON, IFNULL(w.Description, c.CERTWICSTATUS) AS WICCATEGORY,
       COUNT(*) AS Count
FROM CERTCONTACT c
LEFT JOIN AGENCY a ON a.AGENCYID = c.AGENCYID
LEFT JOIN SERVICESITE s ON s.AGENCYID = c.AGENCYID AND s.SERVICESITEID = c.SERVICESITEID
LEFT JOIN REFERENCEDICTIONARY r ON r.CATEGORY = 'RSNINELIG' AND r.EXTERNALID = c.CERTINELIGIBLEREASON
LEFT JOIN WICSTATUS w ON w.WICSTATUS = c.CERTWICSTATUS
WHERE c.AGENCYID = @pAgencyId
  AND instr(',' || REPLACE(@pServiceSiteIds, ' ', '') || ',', ',' || c.SERVICESITEID || ',') > 0
  AND c.CERTINELIGIBLEDATE >= @pFromDate AND c.CERTINELIGIBLEDATE < DATEADD(day, 1, @pToDate)
GROUP BY c.AGENCYID, a.NAME, c.SERVICESITEID, s.SERVICESITENAME, IFNULL(r.DESCRIPTION, c.CERTINELIGIBLEREASON), IFNULL(w.Description, c.CERTWICSTATUS)
ORDER BY c.SERVICESITEID, INELIGIBILITYREASON, WICCATEGORY;
