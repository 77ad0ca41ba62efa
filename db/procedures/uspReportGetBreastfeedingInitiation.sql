-- uspReportGetBreastfeedingInitiation: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from
-- this file. Breastfeeding initiation (055 ParticipantManager.GetBreastfeedingInitiationReportData): one row per
-- enrolled infant or child (MEMBER with a certification, CHILD) born from @pStartDate through @pEndDate, at its agency
-- and clinic, with its race and ethnicity (RACEETHNICITY), its mother (CHILD, or the POSTPARTUMINFANT record of the
-- delivery) and the delivery date, whether it was ever breastfed and when breastfeeding began and ended, and its
-- certification. Filters as in uspReportGetParticipationList; a NULL date leaves that bound open.
-- Parameters: @pStartDate datetime, @pEndDate datetime, @pGranteeIDs varchar(8000), @pAgencyIDs varchar(8000), @pServiceSiteIDs varchar(8000)
SET NOCOUNT ON;
SELECT (SELECT MIN(g.GRANTEEID) FROM GRANTEECLINIC g WHERE g.AGENCYID = m.AGENCYID) AS GranteeId,
       CAST(NULL AS varchar(50)) AS GranteeName,
       m.AGENCYID AS AgencyId, a.NAME AS AgencyName, m.SERVICESITEID AS ServiceSiteId, s.SERVICESITENAME AS ServiceSiteName,
       r.ETHNICITYCD AS EthnicityCode, r.ETHNICITYDESCRIPTION AS Ethnicity, m.RACEETHNICITY AS RaceCode, r.RACEDESCRIPTION AS Race,
       m.STATEWICID AS StateWicId, COALESCE(c.MOTHERSTATEWICID, pp.STATEWICID) AS MomStateWicId,
       m.DATEOFBIRTH AS DateOfBirth, pp.ACTDELIVDATE AS DeliveryDate,
       c.EVERBREASTFED AS EverBreastfed, c.BREASTFEEDINGBEGAN AS BFStart, c.BREASTFEEDINGEND AS BFEnd,
       m.CERTIFICATIONID AS CertificationId, cc.CERTEFFECTIVEDATE AS CertEffectiveDate
FROM MEMBER m
JOIN CHILD c ON c.STATEWICID = m.STATEWICID
JOIN AGENCY a ON a.AGENCYID = m.AGENCYID
JOIN SERVICESITE s ON s.AGENCYID = m.AGENCYID AND s.SERVICESITEID = m.SERVICESITEID
JOIN CERTCONTACT cc ON cc.CERTIFICATIONID = m.CERTIFICATIONID
LEFT JOIN RACEETHNICITY r ON r.WICRACEETHNICITYCD = m.RACEETHNICITY
LEFT JOIN POSTPARTUMINFANT pi ON pi.STATEWICID = m.STATEWICID
LEFT JOIN POSTPARTUM pp ON pp.POSTPARTUMID = pi.POSTPARTUMID
WHERE (@pStartDate IS NULL OR m.DATEOFBIRTH >= @pStartDate)
  AND (@pEndDate IS NULL OR m.DATEOFBIRTH < DATEADD(day, 1, @pEndDate))
  AND (@pAgencyIDs IS NULL OR instr(',' || @pAgencyIDs || ',', ',' || m.AGENCYID || ',') > 0)
  AND (@pServiceSiteIDs IS NULL OR instr(';' || @pServiceSiteIDs || ';', ';' || m.AGENCYID || ',' || m.SERVICESITEID || ';') > 0)
  AND (@pGranteeIDs IS NULL OR EXISTS (SELECT 1 FROM GRANTEECLINIC g WHERE g.AGENCYID = m.AGENCYID
                                       AND instr(',' || @pGranteeIDs || ',', ',' || g.GRANTEEID || ',') > 0))
ORDER BY AgencyId, ServiceSiteId, DateOfBirth, StateWicId;
