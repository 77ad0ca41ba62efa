-- uspReportGetParticipationList: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The reported participation list of one month (055 ParticipantManager.GetReportParticipationListData): one row per
-- participant whose food benefits (FOODINSTRUMENTSET) start in the month @pParticipationCYM (yyyyMM), at the
-- agency and clinic that issued them, with WIC category, breastfeeding amount (REFERENCEDICTIONARY 'BFAMOUNT') and
-- priority of the issuance. Filters, each left out when NULL: @pGranteeIDs and @pAgencyIDs are comma-separated ids,
-- @pServiceSiteIDs is a ';'-separated list of 'AgencyId,ServiceSiteId' keys.
-- GRANTEECLINIC holds no grantee names, so GranteeName stays empty.
-- Parameters: @pParticipationCYM int, @pGranteeIDs varchar(8000), @pAgencyIDs varchar(8000), @pServiceSiteIDs varchar(8000)
SET NOCOUNT ON;
SELECT DISTINCT
       (SELECT MIN(g.GRANTEEID) FROM GRANTEECLINIC g WHERE g.AGENCYID = f.AGENCYID) AS GranteeId,
       CAST(NULL AS varchar(50)) AS GranteeName,
       f.AGENCYID AS AgencyId, a.NAME AS AgencyName,
       f.SERVICESITEID AS ServiceSiteId, s.SERVICESITENAME AS ServiceSiteName,
       f.WICSTATUS AS WicStatus, w.Description AS WicStatusDescription,
       f.AMOUNTBREASTFED AS AmountBreastfed, bf.DESCRIPTION AS AmountBreastfedDescription,
       m.HOUSEHOLDID AS HouseholdId, f.STATEWICID AS StateWicId, f.PRIORITY AS Priority
FROM FOODINSTRUMENTSET f
JOIN AGENCY a ON a.AGENCYID = f.AGENCYID
JOIN SERVICESITE s ON s.AGENCYID = f.AGENCYID AND s.SERVICESITEID = f.SERVICESITEID
LEFT JOIN MEMBER m ON m.STATEWICID = f.STATEWICID
LEFT JOIN WICSTATUS w ON w.WICSTATUS = f.WICSTATUS
LEFT JOIN REFERENCEDICTIONARY bf ON bf.CATEGORY = 'BFAMOUNT' AND bf.EXTERNALID = f.AMOUNTBREASTFED
WHERE YEAR(f.FIRSTUSEDATE) * 100 + MONTH(f.FIRSTUSEDATE) = @pParticipationCYM
  AND (@pAgencyIDs IS NULL OR instr(',' || @pAgencyIDs || ',', ',' || f.AGENCYID || ',') > 0)
  AND (@pServiceSiteIDs IS NULL OR instr(';' || @pServiceSiteIDs || ';', ';' || f.AGENCYID || ',' || f.SERVICESITEID || ';') > 0)
  AND (@pGranteeIDs IS NULL OR EXISTS (SELECT 1 FROM GRANTEECLINIC g WHERE g.AGENCYID = f.AGENCYID
                                       AND instr(',' || @pGranteeIDs || ',', ',' || g.GRANTEEID || ',') > 0))
ORDER BY AgencyId, ServiceSiteId, HouseholdId, StateWicId;
