-- uspEnrolleesByCountyMunicipality: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The Enrollees by County/Municipality report (055 EnrolleesByCountyMunicipality into
-- dsEnrolleesByCountyMunicipality.EnrolleesByCountyMunicipality, from 062 frmEnrolleesbyCounty): the enrolled
-- participants (MEMBER with a valid certification, not terminated) of agency @AGENCYID ('*' any) and of the clinics
-- listed in @CLINICID (",011,012,": the caller puts a comma on each side), whose household lives in state @STATE and in
-- county @COUNTY ('*' every county of the state), counted by county and legal municipality (COUNTY, LEGALMUNICIPALITY
-- names), agency and clinic.
-- Parameters: @AGENCYID varchar(3), @CLINICID varchar(100), @COUNTY varchar(3), @STATE varchar(2)
SET NOCOUNT ON;
SELECT h.STATECD AS STATECD, c.NAME AS COUNTY, l.NAME AS LEGALMUNICIPALITY, CAST(COUNT(*) AS varchar(10)) AS COUNT,
       m.AGENCYID AS AgencyId, a.NAME AS AgencyName, m.SERVICESITEID AS ClinicId, s.SERVICESITENAME AS ClinicName
FROM MEMBER m
JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
LEFT JOIN COUNTY c ON c.COUNTYCD = h.COUNTYCD
LEFT JOIN LEGALMUNICIPALITY l ON l.LEGALMUNICIPALITYID = h.LEGALMUNICIPALITYID
LEFT JOIN AGENCY a ON a.AGENCYID = m.AGENCYID
LEFT JOIN SERVICESITE s ON s.AGENCYID = m.AGENCYID AND s.SERVICESITEID = m.SERVICESITEID
WHERE m.VALIDCERTIFICATION = 'Y' AND IFNULL(m.TERMINATED, 'N') <> 'Y'
  AND (@AGENCYID = '*' OR m.AGENCYID = @AGENCYID)
  AND (@CLINICID IS NULL OR @CLINICID = ',,' OR @CLINICID LIKE '%,' || m.SERVICESITEID || ',%')
  AND h.STATECD = @STATE
  AND (@COUNTY = '*' OR h.COUNTYCD = @COUNTY)
GROUP BY h.STATECD, c.NAME, l.NAME, m.AGENCYID, a.NAME, m.SERVICESITEID, s.SERVICESITENAME
ORDER BY m.AGENCYID, m.SERVICESITEID, c.NAME, l.NAME;
