-- BFDurationNotBF: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The Breastfeeding Duration - Not Currently Breastfed report (062 BfDurationNotBfInvoker, into dsBFDurationNotBF's
-- Member table): each infant or child member of the selected clinics who was breastfed and whose breastfeeding
-- ended (CHILD BREASTFEEDINGEND) in the month of @startDate, with the member's grantee, race and ethnicity, the days
-- breastfed from the start of breastfeeding (or birth) to its end, whether it ended before the certification's due
-- date (BFStopBeforeEnd) and whether it ended before the certification began (BFStopBeforeCert).
-- @clinicKeyList: agency id and clinic id (three characters each, space-padded) run together, joined with commas;
-- empty: all clinics of @agencyId (empty: all agencies) of @granteeId (0: all).
-- Parameters: @startDate date, @granteeId int, @agencyId varchar(3), @clinicKeyList varchar(8000)
SET NOCOUNT ON;
SELECT IFNULL(g.GRANTEEID, 0) AS GranteeId, g.NAME AS GranteeName, a.AGENCYID AS AgencyId, a.NAME AS AgencyName,
       s.SERVICESITEID AS ClinicId, s.SERVICESITENAME AS ClinicName, m.STATEWICID AS StateWicId,
       r.ETHNICITYCD AS EthnicityCd, r.ETHNICITYDESCRIPTION AS EthnicityDesc, m.RACEETHNICITY AS RaceEthnicityCd,
       r.RACEDESCRIPTION AS RaceEthnicityDesc,
       CAST(julianday(c.BREASTFEEDINGEND) - julianday(IFNULL(c.BREASTFEEDINGBEGAN, m.DATEOFBIRTH)) AS INTEGER) AS BFDays,
       c.EVERBREASTFED AS BFEver,
       CASE WHEN c.BREASTFEEDINGEND < m.CERTIFICATIONDUEDATE THEN 'Y' ELSE 'N' END AS BFStopBeforeEnd,
       CASE WHEN c.BREASTFEEDINGEND < m.CERTSTARTDATE THEN 'Y' ELSE 'N' END AS BFStopBeforeCert
FROM MEMBER m
JOIN CHILD c ON c.STATEWICID = m.STATEWICID
JOIN AGENCY a ON a.AGENCYID = m.AGENCYID
JOIN SERVICESITE s ON s.AGENCYID = m.AGENCYID AND s.SERVICESITEID = m.SERVICESITEID
LEFT JOIN GRANTEECLINIC gc ON gc.AGENCYID = m.AGENCYID
LEFT JOIN GRANTEE g ON g.GRANTEEID = gc.GRANTEEID
LEFT JOIN RACEETHNICITY r ON r.WICRACEETHNICITYCD = m.RACEETHNICITY
WHERE (IFNULL(@clinicKeyList, '') = '' OR ',' || REPLACE(@clinicKeyList, ' ', '') || ',' LIKE '%,' || m.AGENCYID || m.SERVICESITEID || ',%')
  AND (IFNULL(@agencyId, '') = '' OR m.AGENCYID = @agencyId)
  AND (IFNULL(@granteeId, 0) = 0 OR EXISTS (SELECT 1 FROM GRANTEECLINIC gs WHERE gs.AGENCYID = m.AGENCYID AND gs.GRANTEEID = @granteeId))
  AND m.WICSTATUS IN ('I', 'C') AND c.EVERBREASTFED = 'Y'
  AND c.BREASTFEEDINGEND >= date(@startDate, 'start of month') AND c.BREASTFEEDINGEND < date(@startDate, 'start of month', '+1 month')
ORDER BY a.AGENCYID, s.SERVICESITEID, m.STATEWICID;
