-- uspGetMissingPC20XXAgencies: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The PC20XX file's check (055 ParticipantManager.CheckForMissingLADCodes, read by 061 frmGeneratePCFile): the clinics
-- with certifications (CERTCONTACT) in force in the program year (@programYear 'yyyyMM': from that month's first day to
-- the year's end) that lack the code each line of the file starts with (FedStateCD: the state profile's FEDSTATECD,
-- the only such code the schema holds), with the number of those certifications. No row: the file can be written.
-- Parameters: @programYear varchar(6)
SET NOCOUNT ON;
SELECT COUNT(DISTINCT c.CERTIFICATIONID) AS NumActive, a.AGENCYID AS AgencyID, a.NAME AS AgencyName,
       s.SERVICESITEID AS ServiceSiteID, s.SERVICESITENAME AS ServiceSiteName
FROM CERTCONTACT c
JOIN MEMBER m ON m.STATEWICID = c.STATEWICID
JOIN AGENCY a ON a.AGENCYID = IFNULL(c.AGENCYID, m.AGENCYID)
JOIN SERVICESITE s ON s.AGENCYID = a.AGENCYID AND s.SERVICESITEID = IFNULL(c.SERVICESITEID, m.SERVICESITEID)
WHERE c.CERTSTARTDATE < (CAST(substr(@programYear, 1, 4) AS INTEGER) + 1) || '-01-01'
  AND IFNULL(c.CERTTERMDATE, IFNULL(c.CERTENDDATE, '9999-12-31')) >= substr(@programYear, 1, 4) || '-' || substr(@programYear, 5, 2) || '-01'
  AND NOT EXISTS (SELECT 1 FROM STATEPROFILE p WHERE IFNULL(TRIM(p.FEDSTATECD), '') <> '')
GROUP BY a.AGENCYID, a.NAME, s.SERVICESITEID, s.SERVICESITENAME
ORDER BY a.AGENCYID, s.SERVICESITEID;
