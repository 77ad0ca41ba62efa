-- GetPCContactPendingPn: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The Peer Counselor Contact Pending - Prenatal report (062 PCContactPendingPnInvoker, into dsPCContactPendingPn's
-- Pregnancy table): each pregnant, not terminated member (WIC category 'P') of the agency's selected clinics who
-- applied from @startDate up to (not including) @expireDate, with her latest pregnancy's expected delivery date, her
-- latest referral to a peer counselor and latest peer counselor contact (BFCOUNSELORCONTACT) and that counselor, and
-- the household's mailing address; with @hasNoContacts only those with no contact since her pregnancy was recorded.
-- @clinicIdList: clinic ids, space-padded, joined with commas;
-- empty: all clinics of @agencyId (empty: all agencies) of @granteeId (0: all).
-- Parameters: @startDate date, @expireDate date, @granteeId int, @agencyId varchar(3), @clinicIdList varchar(8000), @hasNoContacts bit
SET NOCOUNT ON;
SELECT 0 AS GranteeId, '' AS GranteeName, a.AGENCYID AS AgencyId, a.NAME AS AgencyName, s.SERVICESITEID AS ClinicId,
       s.SERVICESITENAME AS ClinicName, m.STATEWICID AS StateWicId,
       RTRIM(IFNULL(m.LASTNAME, '')) || ', ' || IFNULL(m.FIRSTNAME, '') AS MemberName,
       (SELECT MAX(r.CONTACTDATE) FROM BFCOUNSELORCONTACT r WHERE r.STATEWICID = m.STATEWICID AND r.REFERRED = 'Y') AS LastReferralDate,
       c.CONTACTDATE AS LastPCContactDate,
       RTRIM(IFNULL(b.FIRSTNAME, '')) || ' ' || IFNULL(b.LASTNAME, '') AS CounselorName,
       h.HOUSEHOLDID AS HouseholdId, h.MAILADDRESS AS MailAddress,
       IFNULL(h.MAILCITY, '') || ', ' || IFNULL(h.MAILSTATE, '') || ' ' || IFNULL(h.MAILZIP, '') AS MailAddress2,
       h.TELEPHONE1 AS Telephone, m.LASTCHECKLDTU AS LastCheckUseDate, p.EXPDELIVDATE AS ExpectedDeliveryDate
FROM MEMBER m
JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
JOIN AGENCY a ON a.AGENCYID = m.AGENCYID
JOIN SERVICESITE s ON s.AGENCYID = m.AGENCYID AND s.SERVICESITEID = m.SERVICESITEID
LEFT JOIN PREGNANCY p ON p.PREGNANCYID = (SELECT x.PREGNANCYID FROM PREGNANCY x WHERE x.STATEWICID = m.STATEWICID
                                          ORDER BY x.PREGRCDDATE DESC LIMIT 1)
LEFT JOIN BFCOUNSELORCONTACT c ON c.BFCOUNSELORCONTACTID = (SELECT y.BFCOUNSELORCONTACTID FROM BFCOUNSELORCONTACT y
                                  WHERE y.STATEWICID = m.STATEWICID ORDER BY y.CONTACTDATE DESC LIMIT 1)
LEFT JOIN BFCOUNSELOR b ON b.BFCOUNSELORID = c.BFCOUNSELORID
WHERE (IFNULL(@agencyId, '') = '' OR m.AGENCYID = @agencyId) AND (IFNULL(@granteeId, 0) = 0 OR EXISTS (SELECT 1 FROM GRANTEECLINIC gs WHERE gs.AGENCYID = m.AGENCYID AND gs.GRANTEEID = @granteeId))
  AND (IFNULL(@clinicIdList, '') = '' OR ',' || REPLACE(@clinicIdList, ' ', '') || ',' LIKE '%,' || m.SERVICESITEID || ',%')
  AND m.WICSTATUS = 'P' AND IFNULL(m.TERMINATED, 'N') <> 'Y'
  AND m.APPLICATIONDATE >= @startDate AND m.APPLICATIONDATE < @expireDate
  AND (@hasNoContacts = 0 OR c.CONTACTDATE IS NULL OR c.CONTACTDATE < IFNULL(p.PREGRCDDATE, m.APPLICATIONDATE))
ORDER BY s.SERVICESITEID, m.LASTNAME, m.FIRSTNAME;
