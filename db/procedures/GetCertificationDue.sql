-- GetCertificationDue: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The Certification Due report and its termination notices (062 frmCertificationDue, into dsCertificationDue's Member
-- table): each certified, not terminated member of the agency's selected clinics whose certification is due from
-- @startDate up to (not including) @expireDate, with the clinic's address, the household's mailing address and the
-- member's WIC category; the certification ends on its due date.
-- Parameters: @startDate date, @expireDate date, @granteeId int, @agencyId varchar(3), @clinicIdList varchar(8000)
-- (three-character clinic ids, space-padded, joined with commas)
SET NOCOUNT ON;
SELECT a.AGENCYID AS AgencyId, a.NAME AS AgencyName, s.SERVICESITEID AS ClinicId, s.SERVICESITENAME AS ClinicName,
       s.ADDRESS AS ClinicAddress, s.CITY AS ClinicCity, s.STATECD AS ClinicStateCd, s.ZIPCODE AS ClinicPostCd,
       s.TELEPHONE AS ClinicPhone, h.HOUSEHOLDID AS HouseholdId, h.MAILADDRESS AS Address, h.MAILCITY AS City,
       h.MAILSTATE AS StateCd, h.MAILZIP AS PostCd, h.TELEPHONE1 AS Phone, m.STATEWICID AS StateWicId,
       RTRIM(IFNULL(m.FIRSTNAME, '')) || ' ' || IFNULL(m.LASTNAME, '') AS FullName, m.LASTNAME AS LastName,
       m.FIRSTNAME AS FirstName, m.MIDDLEINITIAL AS MI, m.WICSTATUS AS WicCategoryCd, w.DESCRIPTION AS WicCategoryName,
       m.CERTIFICATIONDUEDATE AS CertDueDate, m.TERMINATEDDATE AS TermDate, NULL AS TermReason,
       m.CERTIFICATIONDUEDATE AS CertEndDate
FROM MEMBER m
JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
JOIN AGENCY a ON a.AGENCYID = m.AGENCYID
JOIN SERVICESITE s ON s.AGENCYID = m.AGENCYID AND s.SERVICESITEID = m.SERVICESITEID
LEFT JOIN WICSTATUS w ON w.WICSTATUS = m.WICSTATUS
WHERE m.AGENCYID = @agencyId
  AND ',' || REPLACE(@clinicIdList, ' ', '') || ',' LIKE '%,' || m.SERVICESITEID || ',%'
  AND IFNULL(m.TERMINATED, 'N') <> 'Y' AND m.VALIDCERTIFICATION = 'Y'
  AND m.CERTIFICATIONDUEDATE >= @startDate AND m.CERTIFICATIONDUEDATE < @expireDate
ORDER BY s.SERVICESITEID, m.CERTIFICATIONDUEDATE, m.LASTNAME, m.FIRSTNAME;
