-- GetParticipantChartAudit: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The Participant Chart Audit report (062 PartChartAuditInvoker, into dsParticipantChartAudit's Participant table):
-- the charts to audit among the members certified (CERTCONTACT) from @rangeStartDate up to (not including)
-- @rangeExpireDate at the selected agencies or clinics, of the WIC categories ticked (B, C, I, N, P; a category's
-- min count -1 when not ticked): @totalCount (or @totalPercent of them, rounded up), each category's first its min
-- count (or min percent of the total, rounded up), the rest in turn. The charts are taken in State WIC ID order;
-- each member once, with the latest such certification.
-- @agencyKeyList: agency ids, space-padded to three characters, joined with commas; @clinicKeyList: agency id and
-- clinic id run together the same way (one of the two is empty).
-- Parameters: @rangeStartDate date, @rangeExpireDate date, @agencyKeyList varchar(8000), @clinicKeyList varchar(8000), @totalCount bigint, @breastfeedingMinCount bigint, @childMinCount bigint, @infantMinCount bigint, @nonbreastfeedingMinCount bigint, @pregnantMinCount bigint, @totalPercent tinyint, @breastfeedingMinPercent tinyint, @childMinPercent tinyint, @infantMinPercent tinyint, @nonbreastfeedingMinPercent tinyint, @pregnantMinPercent tinyint
SET NOCOUNT ON;
WITH certified AS (
    SELECT c.CERTIFICATIONID, c.STATEWICID, c.AGENCYID, c.SERVICESITEID, c.CREATEUSERID, c.HIGHRISK,
           IFNULL(c.CERTWICSTATUS, m.WICSTATUS) AS WICSTATUS
    FROM CERTCONTACT c JOIN MEMBER m ON m.STATEWICID = c.STATEWICID
    WHERE c.CERTSTARTDATE >= @rangeStartDate AND c.CERTSTARTDATE < @rangeExpireDate
      AND c.CERTIFICATIONID = (SELECT MAX(x.CERTIFICATIONID) FROM CERTCONTACT x WHERE x.STATEWICID = c.STATEWICID
                               AND x.CERTSTARTDATE >= @rangeStartDate AND x.CERTSTARTDATE < @rangeExpireDate)
      AND (',' || REPLACE(IFNULL(@agencyKeyList, ''), ' ', '') || ',' LIKE '%,' || c.AGENCYID || ',%'
           OR ',' || REPLACE(IFNULL(@clinicKeyList, ''), ' ', '') || ',' LIKE '%,' || c.AGENCYID || c.SERVICESITEID || ',%')),
ticked AS (
    SELECT k.*,
           CASE k.WICSTATUS WHEN 'B' THEN @breastfeedingMinCount WHEN 'C' THEN @childMinCount WHEN 'I' THEN @infantMinCount
                WHEN 'N' THEN @nonbreastfeedingMinCount WHEN 'P' THEN @pregnantMinCount ELSE -1 END AS catCount,
           CASE k.WICSTATUS WHEN 'B' THEN @breastfeedingMinPercent WHEN 'C' THEN @childMinPercent WHEN 'I' THEN @infantMinPercent
                WHEN 'N' THEN @nonbreastfeedingMinPercent WHEN 'P' THEN @pregnantMinPercent ELSE 0 END AS catPercent
    FROM certified k),
ranked AS (
    SELECT t.*, ROW_NUMBER() OVER (PARTITION BY t.WICSTATUS ORDER BY t.STATEWICID) - 1 AS catRank,
           CASE WHEN @totalCount > 0 THEN @totalCount ELSE (COUNT(*) OVER () * @totalPercent + 99) / 100 END AS target
    FROM ticked t WHERE t.catCount >= 0),
floored AS (
    SELECT r.*, CASE WHEN r.catRank < CASE WHEN @totalCount > 0 THEN r.catCount ELSE (r.target * r.catPercent + 99) / 100 END
                THEN 0 ELSE 1 END AS extra
    FROM ranked r),
chosen AS (
    SELECT f.*, ROW_NUMBER() OVER (ORDER BY f.extra, f.STATEWICID) - 1 AS pick FROM floored f)
SELECT a.AGENCYID AS AgencyId, a.NAME AS AgencyName, s.SERVICESITEID AS ClinicId, s.SERVICESITENAME AS ClinicName,
       w.Description AS WicCategoryName, m.HOUSEHOLDID AS HouseholdId, m.STATEWICID AS StateWicId,
       m.FIRSTNAME AS FirstName, m.LASTNAME AS LastName, m.DATEOFBIRTH AS BirthDate, IFNULL(r.HIGHRISK, 'N') AS HighRiskYN,
       RTRIM(IFNULL(u.FIRSTNAME, '')) || ' ' || IFNULL(u.LASTNAME, r.CREATEUSERID) AS StaffName
FROM chosen r
JOIN MEMBER m ON m.STATEWICID = r.STATEWICID
JOIN AGENCY a ON a.AGENCYID = r.AGENCYID
JOIN SERVICESITE s ON s.AGENCYID = r.AGENCYID AND s.SERVICESITEID = r.SERVICESITEID
LEFT JOIN WICSTATUS w ON w.WICSTATUS = r.WICSTATUS
LEFT JOIN USERPROFILE u ON u.USERID = r.CREATEUSERID
WHERE r.extra = 0 OR r.pick < r.target
ORDER BY a.AGENCYID, s.SERVICESITEID, r.WICSTATUS, m.STATEWICID;
