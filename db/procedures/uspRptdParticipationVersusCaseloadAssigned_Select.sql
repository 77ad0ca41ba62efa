-- uspRptdParticipationVersusCaseloadAssigned_Select: a stored procedure that the SQL Server stand-in (stubs/SqlServer)
-- runs from this file.
-- The Reported Participation versus Caseload Assigned report (044 ReportedParticipationVersusCaseloadAssigned into
-- dsRptdParticipationVersusCaseloadAssigned, both its tables from this one result, from 062 frmStateOfficeReportList):
-- for the participation month @ReportCYM (CCYYMM), by agency (and clinic where @ByClinic is 'Y', else the clinic
-- columns are empty), the household's county and legal municipality and the WIC status, the participants reported
-- (with a benefit set of the month holding an instrument not voided) and the caseload assigned to that status
-- (STATUSASSIGNEDCASELOADSS by clinic, STATUSASSIGNEDCASELOAD by agency; 0 where none is kept).
-- Parameters: @ReportCYM varchar(6), @ByClinic varchar(6)
SET NOCOUNT ON;
SELECT x.AGENCYID, a.NAME AS AgencyName, x.ClinicId, ss.SERVICESITENAME AS ClinicName, x.COUNTY, x.LEGALMUNICIPALITY,
       x.WICSTATUS, COUNT(DISTINCT x.STATEWICID) AS RPTDPARTIC,
       IFNULL(CASE WHEN @ByClinic = 'Y' THEN (SELECT c.ASSIGNEDCASELOAD FROM STATUSASSIGNEDCASELOADSS c
                                              WHERE c.AGENCYID = x.AGENCYID AND c.SERVICESITEID = x.ClinicId AND c.WICSTATUS = x.WICSTATUS)
                   ELSE (SELECT c.ASSIGNEDCASELOAD FROM STATUSASSIGNEDCASELOAD c WHERE c.AGENCYID = x.AGENCYID AND c.WICSTATUS = x.WICSTATUS) END, 0) AS CASELOADASSIGNED
FROM (SELECT s.AGENCYID, CASE WHEN @ByClinic = 'Y' THEN s.SERVICESITEID ELSE '' END AS ClinicId, co.NAME AS COUNTY,
             l.NAME AS LEGALMUNICIPALITY, s.WICSTATUS, s.STATEWICID
      FROM FOODINSTRUMENTSET s
      LEFT JOIN MEMBER m ON m.STATEWICID = s.STATEWICID
      LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
      LEFT JOIN COUNTY co ON co.COUNTYCD = h.COUNTYCD
      LEFT JOIN LEGALMUNICIPALITY l ON l.LEGALMUNICIPALITYID = h.LEGALMUNICIPALITYID
      WHERE CAST(s.PARTICIPATIONDATE AS varchar(6)) = @ReportCYM
        AND EXISTS (SELECT 1 FROM FOODINSTRUMENT f WHERE f.FOODINSTRUMENTSETID = s.FOODINSTRUMENTSETID AND f.VOIDEDDATE IS NULL)) x
LEFT JOIN AGENCY a ON a.AGENCYID = x.AGENCYID
LEFT JOIN SERVICESITE ss ON ss.AGENCYID = x.AGENCYID AND ss.SERVICESITEID = x.ClinicId
GROUP BY x.AGENCYID, a.NAME, x.ClinicId, ss.SERVICESITENAME, x.COUNTY, x.LEGALMUNICIPALITY, x.WICSTATUS
ORDER BY x.AGENCYID, x.ClinicId, x.COUNTY, x.LEGALMUNICIPALITY, x.WICSTATUS;
