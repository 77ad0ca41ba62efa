-- GetPCContactPendingBf: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The Peer Counselor Contact Pending - Breastfeeding report (062 PCContactPendingBfInvoker, into dsPCContactPending's
-- Topic table): each breastfeeding, not terminated member (WIC category 'B') of the selected clinics who applied from
-- @startDate up to (not including) @expireDate, with her latest delivery (POSTPARTUM), the infant she named as mother
-- (CHILD) and how long it has been breastfed, her latest referral to a peer counselor and latest peer counselor
-- contact and that counselor, and the household's mailing address; with @hasNoContacts only those with no contact
-- since the delivery.
-- @clinicKeyList: agency id and clinic id (three characters each, space-padded) run together, joined with commas;
-- empty: all clinics of @agencyId (empty: all agencies) of @granteeId (0: all).
-- Parameters: @startDate date, @expireDate date, @granteeId int, @agencyId varchar(3), @clinicKeyList varchar(8000), @hasNoContacts bit
SET NOCOUNT ON;
SELECT 0 AS GranteeId, '' AS GranteeName, a.AGENCYID AS AgencyId, a.NAME AS AgencyName, s.SERVICESITEID AS ClinicId,
       s.SERVICESITENAME AS ClinicName, m.STATEWICID AS StateWicId,
       RTRIM(IFNULL(m.LASTNAME, '')) || ', ' || IFNULL(m.FIRSTNAME, '') AS MotherName,
       (SELECT MAX(r.CONTACTDATE) FROM BFCOUNSELORCONTACT r WHERE r.STATEWICID = m.STATEWICID AND r.REFERRED = 'Y') AS LastReferralDate,
       c.CONTACTDATE AS LastPCContactDate,
       RTRIM(IFNULL(b.FIRSTNAME, '')) || ' ' || IFNULL(b.LASTNAME, '') AS CounselorName,
       h.HOUSEHOLDID AS HouseholdId, h.MAILADDRESS AS MailAddress,
       IFNULL(h.MAILCITY, '') || ', ' || IFNULL(h.MAILSTATE, '') || ' ' || IFNULL(h.MAILZIP, '') AS MailAddress2,
       h.TELEPHONE1 AS Telephone, m.LASTCHECKLDTU AS LastCheckUseDate, k.STATEWICID AS ChildStateWicId,
       RTRIM(IFNULL(k.LASTNAME, '')) || ', ' || IFNULL(k.FIRSTNAME, '') AS ChildName, p.ACTDELIVDATE AS ActualDeliveryDate,
       CAST(julianday(IFNULL(ch.BREASTFEEDINGEND, date('now'))) - julianday(ch.BREASTFEEDINGBEGAN) AS INTEGER) AS BreastfeedingDurationDays,
       ch.AGEINTROFORMULA AS FormulaAgeDays, NULL AS FormulaAmount
FROM MEMBER m
JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
JOIN AGENCY a ON a.AGENCYID = m.AGENCYID
JOIN SERVICESITE s ON s.AGENCYID = m.AGENCYID AND s.SERVICESITEID = m.SERVICESITEID
LEFT JOIN POSTPARTUM p ON p.POSTPARTUMID = (SELECT x.POSTPARTUMID FROM POSTPARTUM x WHERE x.STATEWICID = m.STATEWICID
                                            ORDER BY x.ACTDELIVDATE DESC LIMIT 1)
LEFT JOIN CHILD ch ON ch.STATEWICID = (SELECT z.STATEWICID FROM CHILD z JOIN MEMBER zm ON zm.STATEWICID = z.STATEWICID
                                       WHERE z.MOTHERSTATEWICID = m.STATEWICID ORDER BY zm.DATEOFBIRTH DESC LIMIT 1)
LEFT JOIN MEMBER k ON k.STATEWICID = ch.STATEWICID
LEFT JOIN BFCOUNSELORCONTACT c ON c.BFCOUNSELORCONTACTID = (SELECT y.BFCOUNSELORCONTACTID FROM BFCOUNSELORCONTACT y
                                  WHERE y.STATEWICID = m.STATEWICID ORDER BY y.CONTACTDATE DESC LIMIT 1)
LEFT JOIN BFCOUNSELOR b ON b.BFCOUNSELORID = c.BFCOUNSELORID
WHERE (IFNULL(@clinicKeyList, '') = '' OR ',' || REPLACE(@clinicKeyList, ' ', '') || ',' LIKE '%,' || m.AGENCYID || m.SERVICESITEID || ',%')
  AND (IFNULL(@agencyId, '') = '' OR m.AGENCYID = @agencyId)
  AND (IFNULL(@granteeId, 0) = 0 OR EXISTS (SELECT 1 FROM GRANTEECLINIC gs WHERE gs.AGENCYID = m.AGENCYID AND gs.GRANTEEID = @granteeId))
  AND m.WICSTATUS = 'B' AND IFNULL(m.TERMINATED, 'N') <> 'Y'
  AND m.APPLICATIONDATE >= @startDate AND m.APPLICATIONDATE < @expireDate
  AND (@hasNoContacts = 0 OR c.CONTACTDATE IS NULL OR c.CONTACTDATE < IFNULL(p.ACTDELIVDATE, m.APPLICATIONDATE))
ORDER BY s.SERVICESITEID, m.LASTNAME, m.FIRSTNAME;
