-- GetPCContactFreqPn: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The Peer Counselor Contact Frequency - Prenatal report (062 PCContactFreqPnInvoker, into dsPCContactFreqPn's
-- Pregnancy table): each pregnant, not terminated member (WIC category 'P') of the agency's selected clinics whose
-- latest pregnancy is expected to deliver from @startDate up to (not including) @expireDate and who has peer
-- counselor contacts, a row for each counselor, with the number of that counselor's contacts in each month of the
-- pregnancy (month one starts 280 days before the expected delivery; earlier contacts count in month one, later
-- ones in month nine) and in all.
-- @clinicIdList: clinic ids, space-padded, joined with commas;
-- empty: all clinics of @agencyId (empty: all agencies) of @granteeId (0: all).
-- Parameters: @startDate date, @expireDate date, @granteeId int, @agencyId varchar(3), @clinicIdList varchar(8000)
SET NOCOUNT ON;
SELECT 0 AS GranteeId, '' AS GranteeName, AgencyId, AgencyName, ClinicId, ClinicName, StateWicId, ParticipantName,
       ExpectedDeliveryDate, CounselorId, CounselorName,
       SUM(M = 1) AS ContactsM1, SUM(M = 2) AS ContactsM2, SUM(M = 3) AS ContactsM3, SUM(M = 4) AS ContactsM4,
       SUM(M = 5) AS ContactsM5, SUM(M = 6) AS ContactsM6, SUM(M = 7) AS ContactsM7, SUM(M = 8) AS ContactsM8,
       SUM(M = 9) AS ContactsM9, COUNT(*) AS ContactsTotal
FROM (SELECT a.AGENCYID AS AgencyId, a.NAME AS AgencyName, s.SERVICESITEID AS ClinicId, s.SERVICESITENAME AS ClinicName,
             m.STATEWICID AS StateWicId, RTRIM(IFNULL(m.LASTNAME, '')) || ', ' || IFNULL(m.FIRSTNAME, '') AS ParticipantName,
             p.EXPDELIVDATE AS ExpectedDeliveryDate, b.BFCOUNSELORID AS CounselorId,
             RTRIM(IFNULL(b.FIRSTNAME, '')) || ' ' || IFNULL(b.LASTNAME, '') AS CounselorName,
             MIN(9, MAX(1, CAST((julianday(c.CONTACTDATE) - julianday(p.EXPDELIVDATE) + 280) / 31 AS INTEGER) + 1)) AS M
      FROM MEMBER m
      JOIN AGENCY a ON a.AGENCYID = m.AGENCYID
      JOIN SERVICESITE s ON s.AGENCYID = m.AGENCYID AND s.SERVICESITEID = m.SERVICESITEID
      JOIN PREGNANCY p ON p.PREGNANCYID = (SELECT x.PREGNANCYID FROM PREGNANCY x WHERE x.STATEWICID = m.STATEWICID
                                           ORDER BY x.PREGRCDDATE DESC LIMIT 1)
      JOIN BFCOUNSELORCONTACT c ON c.STATEWICID = m.STATEWICID
      LEFT JOIN BFCOUNSELOR b ON b.BFCOUNSELORID = c.BFCOUNSELORID
      WHERE (IFNULL(@agencyId, '') = '' OR m.AGENCYID = @agencyId) AND (IFNULL(@granteeId, 0) = 0 OR EXISTS (SELECT 1 FROM GRANTEECLINIC gs WHERE gs.AGENCYID = m.AGENCYID AND gs.GRANTEEID = @granteeId))
        AND (IFNULL(@clinicIdList, '') = '' OR ',' || REPLACE(@clinicIdList, ' ', '') || ',' LIKE '%,' || m.SERVICESITEID || ',%')
        AND m.WICSTATUS = 'P' AND IFNULL(m.TERMINATED, 'N') <> 'Y'
        AND p.EXPDELIVDATE >= @startDate AND p.EXPDELIVDATE < @expireDate) t
GROUP BY AgencyId, AgencyName, ClinicId, ClinicName, StateWicId, ParticipantName, ExpectedDeliveryDate, CounselorId, CounselorName
ORDER BY ClinicId, ParticipantName;
