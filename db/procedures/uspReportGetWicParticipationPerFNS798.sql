-- uspReportGetWicParticipationPerFNS798: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from
-- this file. WIC participation as the FNS-798 counts it (055 ParticipantManager.GetWicParticipationPerFNS798): a
-- participant takes part in a month when food benefits (FOODINSTRUMENTSET) starting in that month were issued, at
-- the issuing agency and clinic, in the issuance's WIC category and breastfeeding amount.
--   @pMode 0: per level of @pReportBy (as in uspReportGetParticipationVsEnrollment) and per WIC category and
--             breastfeeding amount, the participants of each of the twelve months from @pFirstMonth (M0 to M11) and
--             their monthly average (AVG).
--   @pMode 1: for the month @pParticipationCYM (yyyyMM), the number of participants (Count) per grantee and agency.
--   @pMode 2: for that month, one row per participant.
-- Filters as in uspReportGetParticipationList.
-- Parameters: @pMode int, @pParticipationCYM int, @pFirstMonth datetime, @pGranteeIDs varchar(8000), @pAgencyIDs varchar(8000), @pServiceSiteIDs varchar(8000), @pReportBy int
SET NOCOUNT ON;
IF @pMode = 1
    SELECT d.ParticipationCYM, d.GranteeId, d.AgencyId, COUNT(*) AS Count
    FROM (SELECT DISTINCT @pParticipationCYM AS ParticipationCYM,
                 (SELECT MIN(g.GRANTEEID) FROM GRANTEECLINIC g WHERE g.AGENCYID = f.AGENCYID) AS GranteeId,
                 f.AGENCYID AS AgencyId, f.SERVICESITEID, f.STATEWICID, f.WICSTATUS, f.AMOUNTBREASTFED
          FROM FOODINSTRUMENTSET f
          WHERE YEAR(f.FIRSTUSEDATE) * 100 + MONTH(f.FIRSTUSEDATE) = @pParticipationCYM
            AND (@pAgencyIDs IS NULL OR instr(',' || @pAgencyIDs || ',', ',' || f.AGENCYID || ',') > 0)
            AND (@pServiceSiteIDs IS NULL OR instr(';' || @pServiceSiteIDs || ';', ';' || f.AGENCYID || ',' || f.SERVICESITEID || ';') > 0)
            AND (@pGranteeIDs IS NULL OR EXISTS (SELECT 1 FROM GRANTEECLINIC g WHERE g.AGENCYID = f.AGENCYID
                                                 AND instr(',' || @pGranteeIDs || ',', ',' || g.GRANTEEID || ',') > 0))) d
    GROUP BY d.ParticipationCYM, d.GranteeId, d.AgencyId
    ORDER BY d.ParticipationCYM, d.GranteeId, d.AgencyId;
ELSE IF @pMode = 2
    SELECT DISTINCT @pParticipationCYM AS ParticipationCYM,
           (SELECT MIN(g.GRANTEEID) FROM GRANTEECLINIC g WHERE g.AGENCYID = f.AGENCYID) AS GranteeId,
           CAST(NULL AS varchar(50)) AS GranteeName,
           f.AGENCYID AS AgencyId, a.NAME AS AgencyName, f.SERVICESITEID AS ServiceSiteId, s.SERVICESITENAME AS ServiceSiteName,
           f.STATEWICID AS StateWicID, f.WICSTATUS AS WicStatusCode, w.Description AS WicStatus,
           f.AMOUNTBREASTFED AS AmountBreastfedCode, bf.DESCRIPTION AS AmountBreastfed, h.MIGRANT AS Migrant
    FROM FOODINSTRUMENTSET f
    JOIN AGENCY a ON a.AGENCYID = f.AGENCYID
    JOIN SERVICESITE s ON s.AGENCYID = f.AGENCYID AND s.SERVICESITEID = f.SERVICESITEID
    LEFT JOIN MEMBER m ON m.STATEWICID = f.STATEWICID
    LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
    LEFT JOIN WICSTATUS w ON w.WICSTATUS = f.WICSTATUS
    LEFT JOIN REFERENCEDICTIONARY bf ON bf.CATEGORY = 'BFAMOUNT' AND bf.EXTERNALID = f.AMOUNTBREASTFED
    WHERE YEAR(f.FIRSTUSEDATE) * 100 + MONTH(f.FIRSTUSEDATE) = @pParticipationCYM
      AND (@pAgencyIDs IS NULL OR instr(',' || @pAgencyIDs || ',', ',' || f.AGENCYID || ',') > 0)
      AND (@pServiceSiteIDs IS NULL OR instr(';' || @pServiceSiteIDs || ';', ';' || f.AGENCYID || ',' || f.SERVICESITEID || ';') > 0)
      AND (@pGranteeIDs IS NULL OR EXISTS (SELECT 1 FROM GRANTEECLINIC g WHERE g.AGENCYID = f.AGENCYID
                                           AND instr(',' || @pGranteeIDs || ',', ',' || g.GRANTEEID || ',') > 0))
    ORDER BY GranteeId, AgencyId, ServiceSiteId, StateWicID;
ELSE
    SELECT p.XWicStatusDescription AS Description, p.XAmountBreastfedDescription AS SubDescription,
           CASE WHEN lv.Level = 4 THEN p.XGranteeId END AS GranteeId,
           CAST(NULL AS varchar(50)) AS GranteeName,
           CASE WHEN lv.Level IN (0, 2) THEN p.XAgencyId END AS AgencyId,
           CASE WHEN lv.Level IN (0, 2) THEN p.XAgencyName END AS AgencyName,
           CASE WHEN lv.Level = 2 THEN p.XServiceSiteId END AS ServiceSiteId,
           CASE WHEN lv.Level = 2 THEN p.XServiceSiteName END AS ServiceSiteName,
           lv.Sort AS SortGroupValue,
           SUM(CASE WHEN p.XMonth = 0 THEN 1 ELSE 0 END) AS M0, SUM(CASE WHEN p.XMonth = 1 THEN 1 ELSE 0 END) AS M1,
           SUM(CASE WHEN p.XMonth = 2 THEN 1 ELSE 0 END) AS M2, SUM(CASE WHEN p.XMonth = 3 THEN 1 ELSE 0 END) AS M3,
           SUM(CASE WHEN p.XMonth = 4 THEN 1 ELSE 0 END) AS M4, SUM(CASE WHEN p.XMonth = 5 THEN 1 ELSE 0 END) AS M5,
           SUM(CASE WHEN p.XMonth = 6 THEN 1 ELSE 0 END) AS M6, SUM(CASE WHEN p.XMonth = 7 THEN 1 ELSE 0 END) AS M7,
           SUM(CASE WHEN p.XMonth = 8 THEN 1 ELSE 0 END) AS M8, SUM(CASE WHEN p.XMonth = 9 THEN 1 ELSE 0 END) AS M9,
           SUM(CASE WHEN p.XMonth = 10 THEN 1 ELSE 0 END) AS M10, SUM(CASE WHEN p.XMonth = 11 THEN 1 ELSE 0 END) AS M11,
           COUNT(*) / 12 AS AVG
    FROM (SELECT DISTINCT f.AGENCYID AS XAgencyId, a.NAME AS XAgencyName, f.SERVICESITEID AS XServiceSiteId, s.SERVICESITENAME AS XServiceSiteName,
                 (SELECT MIN(g.GRANTEEID) FROM GRANTEECLINIC g WHERE g.AGENCYID = f.AGENCYID) AS XGranteeId,
                 f.WICSTATUS AS XWicStatus, w.Description AS XWicStatusDescription,
                 f.AMOUNTBREASTFED AS XAmountBreastfed, bf.DESCRIPTION AS XAmountBreastfedDescription, f.STATEWICID AS XStateWicId,
                 (YEAR(f.FIRSTUSEDATE) - YEAR(@pFirstMonth)) * 12 + MONTH(f.FIRSTUSEDATE) - MONTH(@pFirstMonth) AS XMonth
          FROM FOODINSTRUMENTSET f
          JOIN AGENCY a ON a.AGENCYID = f.AGENCYID
          JOIN SERVICESITE s ON s.AGENCYID = f.AGENCYID AND s.SERVICESITEID = f.SERVICESITEID
          LEFT JOIN WICSTATUS w ON w.WICSTATUS = f.WICSTATUS
          LEFT JOIN REFERENCEDICTIONARY bf ON bf.CATEGORY = 'BFAMOUNT' AND bf.EXTERNALID = f.AMOUNTBREASTFED
          WHERE f.FIRSTUSEDATE >= @pFirstMonth AND f.FIRSTUSEDATE < DATEADD(month, 12, @pFirstMonth)
            AND (@pAgencyIDs IS NULL OR instr(',' || @pAgencyIDs || ',', ',' || f.AGENCYID || ',') > 0)
            AND (@pServiceSiteIDs IS NULL OR instr(';' || @pServiceSiteIDs || ';', ';' || f.AGENCYID || ',' || f.SERVICESITEID || ';') > 0)
            AND (@pGranteeIDs IS NULL OR EXISTS (SELECT 1 FROM GRANTEECLINIC g WHERE g.AGENCYID = f.AGENCYID
                                                 AND instr(',' || @pGranteeIDs || ',', ',' || g.GRANTEEID || ',') > 0))) p
    JOIN (SELECT 1 AS Level, 0 AS Sort WHERE @pReportBy IN (1, 3, 6)
          UNION ALL SELECT 4, 1 WHERE @pReportBy = 4
          UNION ALL SELECT 0, 2 WHERE @pReportBy IN (0, 3, 6)
          UNION ALL SELECT 2, 3 WHERE @pReportBy IN (2, 3, 5, 6)) lv
    WHERE lv.Level <> 4 OR p.XGranteeId IS NOT NULL
    GROUP BY lv.Level, lv.Sort,
             CASE WHEN lv.Level = 4 THEN p.XGranteeId END,
             CASE WHEN lv.Level IN (0, 2) THEN p.XAgencyId END,
             CASE WHEN lv.Level = 2 THEN p.XServiceSiteId END,
             p.XWicStatus, p.XAmountBreastfed
    ORDER BY SortGroupValue, GranteeId, AgencyId, ServiceSiteId, p.XWicStatus, p.XAmountBreastfed;
