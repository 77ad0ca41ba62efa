-- GetCounselorContactTopics: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The Peer Counselor Activity and Contact Topic Summary reports (062 PCActivityInvoker, PCContactTopicSummaryInvoker,
-- into dsBFCounselorTopic's Topic table): each peer counselor contact (BFCOUNSELORCONTACT) from @startDate up to
-- (not including) @expireDate with a member of the selected clinics, a row for each topic discussed (one with no
-- topic when none was recorded), with the counselor, the contact type (CounselorContactType list), the member's WIC
-- category and the latest pregnancy's expected and delivery's actual date.
-- @clinicKeyList: agency id and clinic id (three characters each, space-padded) run together, joined with commas;
-- empty: all clinics of @agencyId (empty: all agencies) of @granteeId (0: all).
-- Parameters: @startDate date, @expireDate date, @granteeId int, @agencyId varchar(3), @clinicKeyList varchar(8000)
SET NOCOUNT ON;
SELECT IFNULL(g.GRANTEEID, 0) AS GranteeId, g.NAME AS GranteeName, a.AGENCYID AS AgencyId, a.NAME AS AgencyName,
       s.SERVICESITEID AS ServiceSiteId, s.SERVICESITENAME AS ServiceSiteName, c.BFCOUNSELORID AS BfCounselorId,
       RTRIM(IFNULL(b.FIRSTNAME, '')) || ' ' || IFNULL(b.LASTNAME, '') AS CounselorName,
       c.BFCOUNSELORCONTACTID AS ContactId, c.CONTACTDATE AS ContactDate, IFNULL(d.SORTVALUE, 0) AS ContactTypeSort,
       c.ContactType AS ContactTypeCd, d.DESCRIPTION AS ContactType, m.STATEWICID AS StateWicId,
       RTRIM(IFNULL(m.LASTNAME, '')) || ', ' || IFNULL(m.FIRSTNAME, '') AS ParticipantName,
       IFNULL(c.WICSTATUS, m.WICSTATUS) AS WicStatus, w.Description AS WicCategory,
       (SELECT date(MAX(p.EXPDELIVDATE)) FROM PREGNANCY p WHERE p.STATEWICID = m.STATEWICID) AS EstDeliveryDate,
       (SELECT date(MAX(pp.ACTDELIVDATE)) FROM POSTPARTUM pp WHERE pp.STATEWICID = m.STATEWICID) AS ActDeliveryDate,
       t.DESCRIPTION AS Description
FROM BFCOUNSELORCONTACT c
JOIN MEMBER m ON m.STATEWICID = c.STATEWICID
JOIN AGENCY a ON a.AGENCYID = m.AGENCYID
JOIN SERVICESITE s ON s.AGENCYID = m.AGENCYID AND s.SERVICESITEID = m.SERVICESITEID
LEFT JOIN BFCOUNSELOR b ON b.BFCOUNSELORID = c.BFCOUNSELORID
LEFT JOIN BFCOUNSELORCONTACTTOPIC ct ON ct.BFCOUNSELORCONTACTID = c.BFCOUNSELORCONTACTID
LEFT JOIN BFCONTACTTOPIC t ON t.BFCONTACTTOPICID = ct.BFCONTACTTOPICID
LEFT JOIN REFERENCEDICTIONARY d ON d.CATEGORY = 'CounselorContactType' AND d.EXTERNALID = c.ContactType
LEFT JOIN WICSTATUS w ON w.WICSTATUS = IFNULL(c.WICSTATUS, m.WICSTATUS)
LEFT JOIN GRANTEECLINIC gc ON gc.AGENCYID = m.AGENCYID
LEFT JOIN GRANTEE g ON g.GRANTEEID = gc.GRANTEEID
WHERE (IFNULL(@clinicKeyList, '') = '' OR ',' || REPLACE(@clinicKeyList, ' ', '') || ',' LIKE '%,' || m.AGENCYID || m.SERVICESITEID || ',%')
  AND (IFNULL(@agencyId, '') = '' OR m.AGENCYID = @agencyId)
  AND (IFNULL(@granteeId, 0) = 0 OR EXISTS (SELECT 1 FROM GRANTEECLINIC gs WHERE gs.AGENCYID = m.AGENCYID AND gs.GRANTEEID = @granteeId))
  AND c.CONTACTDATE >= @startDate AND c.CONTACTDATE < @expireDate
ORDER BY a.AGENCYID, s.SERVICESITEID, CounselorName, c.CONTACTDATE, m.STATEWICID;
