-- GetPCContactFreqBf: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The Peer Counselor Contact Frequency - Breastfeeding report (062 PCContactFreqBfInvoker, into dsPCContactFreqBf's
-- Topic table): each not terminated member of the selected clinics and WIC categories whose latest delivery
-- (POSTPARTUM) falls from @startDate up to (not including) @expireDate and who has peer counselor contacts since,
-- a row for each counselor, with the number of that counselor's contacts in the first month after delivery, months
-- two and three, months four to six and after the sixth month.
-- @clinicKeyList: agency id and clinic id (three characters each, space-padded) run together, joined with commas;
-- empty: all clinics of @agencyId (empty: all agencies) of @granteeId (0: all);
-- @wicStatusList: WIC categories joined with commas (empty: all).
-- Parameters: @startDate date, @expireDate date, @granteeId int, @agencyId varchar(3), @clinicKeyList varchar(8000), @wicStatusList varchar(10)
SET NOCOUNT ON;
SELECT 0 AS GranteeId, '' AS GranteeName, a.AGENCYID AS AgencyId, a.NAME AS AgencyName, s.SERVICESITEID AS ClinicId,
       s.SERVICESITENAME AS ClinicName, m.STATEWICID AS StateWicId,
       RTRIM(IFNULL(m.LASTNAME, '')) || ', ' || IFNULL(m.FIRSTNAME, '') AS ParticipantName, m.WICSTATUS AS WicStatus,
       p.ACTDELIVDATE AS ActualDeliveryDate, b.BFCOUNSELORID AS CounselorId,
       RTRIM(IFNULL(b.FIRSTNAME, '')) || ' ' || IFNULL(b.LASTNAME, '') AS CounselorName,
       SUM(CASE WHEN c.CONTACTDATE < date(p.ACTDELIVDATE, '+1 month') THEN 1 ELSE 0 END) AS Contacts1stPeriod,
       SUM(CASE WHEN c.CONTACTDATE >= date(p.ACTDELIVDATE, '+1 month') AND c.CONTACTDATE < date(p.ACTDELIVDATE, '+3 month') THEN 1 ELSE 0 END) AS Contacts2ndPeriod,
       SUM(CASE WHEN c.CONTACTDATE >= date(p.ACTDELIVDATE, '+3 month') AND c.CONTACTDATE < date(p.ACTDELIVDATE, '+6 month') THEN 1 ELSE 0 END) AS Contacts3rdPeriod,
       SUM(CASE WHEN c.CONTACTDATE >= date(p.ACTDELIVDATE, '+6 month') THEN 1 ELSE 0 END) AS Contacts4thPeriod
FROM MEMBER m
JOIN AGENCY a ON a.AGENCYID = m.AGENCYID
JOIN SERVICESITE s ON s.AGENCYID = m.AGENCYID AND s.SERVICESITEID = m.SERVICESITEID
JOIN POSTPARTUM p ON p.POSTPARTUMID = (SELECT x.POSTPARTUMID FROM POSTPARTUM x WHERE x.STATEWICID = m.STATEWICID
                                       ORDER BY x.ACTDELIVDATE DESC LIMIT 1)
JOIN BFCOUNSELORCONTACT c ON c.STATEWICID = m.STATEWICID AND c.CONTACTDATE >= date(p.ACTDELIVDATE)
LEFT JOIN BFCOUNSELOR b ON b.BFCOUNSELORID = c.BFCOUNSELORID
WHERE (IFNULL(@clinicKeyList, '') = '' OR ',' || REPLACE(@clinicKeyList, ' ', '') || ',' LIKE '%,' || m.AGENCYID || m.SERVICESITEID || ',%')
  AND (IFNULL(@agencyId, '') = '' OR m.AGENCYID = @agencyId)
  AND (IFNULL(@granteeId, 0) = 0 OR EXISTS (SELECT 1 FROM GRANTEECLINIC gs WHERE gs.AGENCYID = m.AGENCYID AND gs.GRANTEEID = @granteeId))
  AND (IFNULL(@wicStatusList, '') = '' OR ',' || @wicStatusList || ',' LIKE '%,' || m.WICSTATUS || ',%')
  AND IFNULL(m.TERMINATED, 'N') <> 'Y'
  AND p.ACTDELIVDATE >= @startDate AND p.ACTDELIVDATE < @expireDate
GROUP BY a.AGENCYID, a.NAME, s.SERVICESITEID, s.SERVICESITENAME, m.STATEWICID, m.LASTNAME, m.FIRSTNAME, m.WICSTATUS,
         p.ACTDELIVDATE, b.BFCOUNSELORID, b.FIRSTNAME, b.LASTNAME
ORDER BY s.SERVICESITEID, m.LASTNAME, m.FIRSTNAME;
