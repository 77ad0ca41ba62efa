-- GetBenefitPickup: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The Benefit Pickup report and letters (062 BenefitPickupInvoker into dsBenefitPickup's Participant table; 055
-- ParticipantManager.GetCheckPickupListItems for the letters): each member of the agency's selected clinics with a
-- valid certification, not terminated, whose benefits run out before the report date (the last day to use of the
-- member's latest benefit set is before it, or there is none), with the household's mailing address, the clinic's
-- address and the household's lead member (its eldest member, then the lowest WIC id). Both callers' column names.
-- Parameters: @reportDate date, @granteeId int, @agencyId varchar(3), @clinicIdList varchar(8000) (three-character
-- clinic ids, space-padded, joined with commas)
SET NOCOUNT ON;
SELECT 0 AS GranteeId, '' AS GranteeName, a.AGENCYID AS AgencyId, a.NAME AS AgencyName,
       s.SERVICESITEID AS ClinicId, s.SERVICESITENAME AS ClinicName, s.ADDRESS AS ClinicAddress, s.CITY AS ClinicCity,
       s.STATECD AS ClinicState, s.ZIPCODE AS ClinicZip, s.TELEPHONE AS ClinicPhone,
       s.SERVICESITEID AS SERVICESITEID, s.SERVICESITENAME AS SERVICESITENAME, s.ADDRESS AS ServiceSiteAddress,
       s.CITY AS ServiceSiteCity, s.STATECD AS ServiceSiteState, s.ZIPCODE AS ServiceSiteZip, s.TELEPHONE AS ServiceSiteTelephone,
       h.HOUSEHOLDID AS HouseholdId, h.MAILADDRESS AS HouseholdAddress, h.MAILCITY AS HouseholdCity,
       h.MAILSTATE AS HouseholdState, h.MAILZIP AS HouseholdZip, h.TELEPHONE1 AS HouseholdPhone, h.TELEPHONE1 AS TelephoneNo,
       m.STATEWICID AS StateWicId, m.LASTNAME AS LastName, m.FIRSTNAME AS FirstName, m.MIDDLEINITIAL AS MI,
       m.MIDDLEINITIAL AS MIDDLEINITIAL, m.DATEOFBIRTH AS BirthDate, m.DATEOFBIRTH AS DATEOFBIRTH,
       m.WICSTATUS AS WicCategoryCd, m.WICSTATUS AS WICSTATUS, w.DESCRIPTION AS WicCategoryName,
       m.CERTIFICATIONID AS CertificationId, m.CERTIFICATIONDUEDATE AS CertificationDueDate,
       f.LASTUSEDATE AS LastCheckLDTU, f.LASTUSEDATE AS LastCheckLastDateToUse, m.TERMINATEDDATE AS TerminatedDate, '' AS TerminatedReason,
       l.STATEWICID AS LeadMemberId, l.STATEWICID AS ELDESTHOUSEHOLDMEMBERID, l.LASTNAME AS LeadMemberLastName,
       l.FIRSTNAME AS LeadMemberFirstName, l.MIDDLEINITIAL AS LeadMemberMI, l.MIDDLEINITIAL AS LeadMemberMiddleInitial,
       l.CERTIFICATIONDUEDATE AS LeadMemberCertificationDueDate,
       fl.LASTUSEDATE AS LeadMemberLastCheckLDTU, fl.LASTUSEDATE AS LeadMemberLastCheckLastDateToUse
FROM MEMBER m
JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
JOIN AGENCY a ON a.AGENCYID = m.AGENCYID
JOIN SERVICESITE s ON s.AGENCYID = m.AGENCYID AND s.SERVICESITEID = m.SERVICESITEID
LEFT JOIN WICSTATUS w ON w.WICSTATUS = m.WICSTATUS
LEFT JOIN FOODINSTRUMENTSET f ON f.STATEWICID = m.STATEWICID
     AND NOT EXISTS (SELECT 1 FROM FOODINSTRUMENTSET x WHERE x.STATEWICID = f.STATEWICID AND x.LASTUSEDATE > f.LASTUSEDATE)
LEFT JOIN MEMBER l ON l.STATEWICID = (SELECT e.STATEWICID FROM MEMBER e WHERE e.HOUSEHOLDID = m.HOUSEHOLDID
                                      ORDER BY e.DATEOFBIRTH, e.STATEWICID LIMIT 1)
LEFT JOIN FOODINSTRUMENTSET fl ON fl.STATEWICID = l.STATEWICID
     AND NOT EXISTS (SELECT 1 FROM FOODINSTRUMENTSET y WHERE y.STATEWICID = fl.STATEWICID AND y.LASTUSEDATE > fl.LASTUSEDATE)
WHERE m.AGENCYID = @agencyId
  AND ',' || REPLACE(@clinicIdList, ' ', '') || ',' LIKE '%,' || m.SERVICESITEID || ',%'
  AND IFNULL(m.TERMINATED, 'N') <> 'Y' AND m.VALIDCERTIFICATION = 'Y'
  AND (f.LASTUSEDATE IS NULL OR f.LASTUSEDATE < @reportDate)
ORDER BY s.SERVICESITEID, h.HOUSEHOLDID, m.STATEWICID;
