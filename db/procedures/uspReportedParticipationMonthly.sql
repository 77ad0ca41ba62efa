-- uspReportedParticipationMonthly: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The Reported Participation Monthly report (044 RPTRdmdRptdOutreach, report type 2, from 062 frmStateOfficeReportList):
-- the participants reported as participating (CASELOADCOUNT RPTEDTHISMONTH) in each month of the federal fiscal year
-- (October to September) up to @ReportingCYM (CCYYMM), each once a month, by WIC status and priority for the scope of
-- @ReportBy: 1 the state ('ZZZ'), 0 each agency (@AgencyID alone when given), 2 each clinic of @AgencyID (those of
-- @ServiceSiteID, ids joined with commas, when given), 4 each grantee (@GranteeID alone when not 0) of its agencies
-- (GRANTEECLINIC), 3 agencies and state; the average a month over the months up to @ReportingCYM, and each month's count
-- as a percent of the scope's participants of that WIC status that month. Columns in the order the caller copies them.
-- Parameters: @ReportBy int, @ReportingCYM int, @GranteeID int, @AgencyID char(3), @ServiceSiteID varchar(4000)
SET NOCOUNT ON;
WITH fiscal AS (SELECT e, fy, (e / 100) * 12 + e % 100 - (fy * 12 + 10) + 1 AS n,
                  (fy + 0) * 100 + 10 AS OctCYM, (fy + 0) * 100 + 11 AS NovCYM, (fy + 0) * 100 + 12 AS DecCYM, (fy + 1) * 100 + 1 AS JanCYM, (fy + 1) * 100 + 2 AS FebCYM, (fy + 1) * 100 + 3 AS MarCYM, (fy + 1) * 100 + 4 AS AprCYM, (fy + 1) * 100 + 5 AS MayCYM, (fy + 1) * 100 + 6 AS JunCYM, (fy + 1) * 100 + 7 AS JulCYM, (fy + 1) * 100 + 8 AS AugCYM, (fy + 1) * 100 + 9 AS SepCYM
           FROM (SELECT CAST(@ReportingCYM AS INTEGER) AS e,
                        CASE WHEN CAST(@ReportingCYM AS INTEGER) % 100 >= 10 THEN CAST(@ReportingCYM AS INTEGER) / 100 ELSE CAST(@ReportingCYM AS INTEGER) / 100 - 1 END AS fy)),
     reported AS (SELECT c.* FROM CASELOADCOUNT c, fiscal p
           WHERE c.RPTEDTHISMONTH = 'Y' AND c.PARTICIPATIONCYM BETWEEN p.fy * 100 + 10 AND p.e
             AND c.STATEWICID NOT IN ('PAIDNISS', 'FICOMPBY', 'FICOMPLY')),
     scoped AS (SELECT '' AS GranteeID, '' AS GranteeName, 'ZZZ' AS AgencyID, 'State' AS AgencyName, '' AS ServiceSiteID, '' AS ServiceSiteName,
                  r.WICSTATUS, r.PRIORITY, r.PARTICIPATIONCYM, r.STATEWICID
           FROM reported r WHERE CAST(@ReportBy AS INTEGER) IN (1, 3)
           UNION ALL
           SELECT '', '', r.AGENCYID, a.NAME, '', '', r.WICSTATUS, r.PRIORITY, r.PARTICIPATIONCYM, r.STATEWICID
           FROM reported r JOIN AGENCY a ON a.AGENCYID = r.AGENCYID
           WHERE CAST(@ReportBy AS INTEGER) IN (0, 3) AND (IFNULL(@AgencyID, '') = '' OR r.AGENCYID = @AgencyID)
           UNION ALL
           SELECT '', '', r.AGENCYID, a.NAME, r.SERVICESITEID, s.SERVICESITENAME, r.WICSTATUS, r.PRIORITY, r.PARTICIPATIONCYM, r.STATEWICID
           FROM reported r JOIN AGENCY a ON a.AGENCYID = r.AGENCYID
           JOIN SERVICESITE s ON s.AGENCYID = r.AGENCYID AND s.SERVICESITEID = r.SERVICESITEID
           WHERE CAST(@ReportBy AS INTEGER) = 2 AND (IFNULL(@AgencyID, '') = '' OR r.AGENCYID = @AgencyID)
             AND (IFNULL(@ServiceSiteID, '') = '' OR ',' || REPLACE(@ServiceSiteID, ' ', '') || ',' LIKE '%,' || r.SERVICESITEID || ',%')
           UNION ALL
           SELECT CAST(gr.GRANTEEID AS TEXT), gr.NAME, '', '', '', '', r.WICSTATUS, r.PRIORITY, r.PARTICIPATIONCYM, r.STATEWICID
           FROM reported r JOIN GRANTEECLINIC gc ON gc.AGENCYID = r.AGENCYID JOIN GRANTEE gr ON gr.GRANTEEID = gc.GRANTEEID
           WHERE CAST(@ReportBy AS INTEGER) = 4 AND (IFNULL(@GranteeID, 0) = 0 OR gr.GRANTEEID = @GranteeID)),
     counted AS (SELECT x.GranteeID, x.GranteeName, x.AgencyID, x.AgencyName, x.ServiceSiteID, x.ServiceSiteName,
                  x.WICSTATUS AS WicStatus, IFNULL(w.Description, x.WICSTATUS) AS WICStatusDesc, IFNULL(x.PRIORITY, '') AS Priority,
       COUNT(DISTINCT CASE WHEN x.PARTICIPATIONCYM = p.OctCYM AND p.OctCYM <= p.e THEN x.STATEWICID END) AS OctCnt,
       COUNT(DISTINCT CASE WHEN x.PARTICIPATIONCYM = p.NovCYM AND p.NovCYM <= p.e THEN x.STATEWICID END) AS NovCnt,
       COUNT(DISTINCT CASE WHEN x.PARTICIPATIONCYM = p.DecCYM AND p.DecCYM <= p.e THEN x.STATEWICID END) AS DecCnt,
       COUNT(DISTINCT CASE WHEN x.PARTICIPATIONCYM = p.JanCYM AND p.JanCYM <= p.e THEN x.STATEWICID END) AS JanCnt,
       COUNT(DISTINCT CASE WHEN x.PARTICIPATIONCYM = p.FebCYM AND p.FebCYM <= p.e THEN x.STATEWICID END) AS FebCnt,
       COUNT(DISTINCT CASE WHEN x.PARTICIPATIONCYM = p.MarCYM AND p.MarCYM <= p.e THEN x.STATEWICID END) AS MarCnt,
       COUNT(DISTINCT CASE WHEN x.PARTICIPATIONCYM = p.AprCYM AND p.AprCYM <= p.e THEN x.STATEWICID END) AS AprCnt,
       COUNT(DISTINCT CASE WHEN x.PARTICIPATIONCYM = p.MayCYM AND p.MayCYM <= p.e THEN x.STATEWICID END) AS MayCnt,
       COUNT(DISTINCT CASE WHEN x.PARTICIPATIONCYM = p.JunCYM AND p.JunCYM <= p.e THEN x.STATEWICID END) AS JunCnt,
       COUNT(DISTINCT CASE WHEN x.PARTICIPATIONCYM = p.JulCYM AND p.JulCYM <= p.e THEN x.STATEWICID END) AS JulCnt,
       COUNT(DISTINCT CASE WHEN x.PARTICIPATIONCYM = p.AugCYM AND p.AugCYM <= p.e THEN x.STATEWICID END) AS AugCnt,
       COUNT(DISTINCT CASE WHEN x.PARTICIPATIONCYM = p.SepCYM AND p.SepCYM <= p.e THEN x.STATEWICID END) AS SepCnt
           FROM scoped x LEFT JOIN WICSTATUS w ON w.WICSTATUS = x.WICSTATUS, fiscal p
           GROUP BY x.GranteeID, x.GranteeName, x.AgencyID, x.AgencyName, x.ServiceSiteID, x.ServiceSiteName, x.WICSTATUS, w.Description, IFNULL(x.PRIORITY, ''))
SELECT t.GranteeID, t.GranteeName, t.AgencyID, t.AgencyName, t.ServiceSiteID, t.ServiceSiteName, 0 AS Indent, t.WICStatusDesc, t.Priority,
       OctCnt, NovCnt, DecCnt, JanCnt, FebCnt, MarCnt, AprCnt, MayCnt, JunCnt, JulCnt, AugCnt, SepCnt,
       ROUND(1.0 * (OctCnt + NovCnt + DecCnt + JanCnt + FebCnt + MarCnt + AprCnt + MayCnt + JunCnt + JulCnt + AugCnt + SepCnt) / p.n, 2) AS AvgCnt,
       IFNULL(ROUND(100.0 * OctCnt / NULLIF(SUM(OctCnt) OVER (PARTITION BY t.GranteeID, t.AgencyID, t.ServiceSiteID, t.WicStatus), 0), 1), 0) AS OctPct,
       IFNULL(ROUND(100.0 * NovCnt / NULLIF(SUM(NovCnt) OVER (PARTITION BY t.GranteeID, t.AgencyID, t.ServiceSiteID, t.WicStatus), 0), 1), 0) AS NovPct,
       IFNULL(ROUND(100.0 * DecCnt / NULLIF(SUM(DecCnt) OVER (PARTITION BY t.GranteeID, t.AgencyID, t.ServiceSiteID, t.WicStatus), 0), 1), 0) AS DecPct,
       IFNULL(ROUND(100.0 * JanCnt / NULLIF(SUM(JanCnt) OVER (PARTITION BY t.GranteeID, t.AgencyID, t.ServiceSiteID, t.WicStatus), 0), 1), 0) AS JanPct,
       IFNULL(ROUND(100.0 * FebCnt / NULLIF(SUM(FebCnt) OVER (PARTITION BY t.GranteeID, t.AgencyID, t.ServiceSiteID, t.WicStatus), 0), 1), 0) AS FebPct,
       IFNULL(ROUND(100.0 * MarCnt / NULLIF(SUM(MarCnt) OVER (PARTITION BY t.GranteeID, t.AgencyID, t.ServiceSiteID, t.WicStatus), 0), 1), 0) AS MarPct,
       IFNULL(ROUND(100.0 * AprCnt / NULLIF(SUM(AprCnt) OVER (PARTITION BY t.GranteeID, t.AgencyID, t.ServiceSiteID, t.WicStatus), 0), 1), 0) AS AprPct,
       IFNULL(ROUND(100.0 * MayCnt / NULLIF(SUM(MayCnt) OVER (PARTITION BY t.GranteeID, t.AgencyID, t.ServiceSiteID, t.WicStatus), 0), 1), 0) AS MayPct,
       IFNULL(ROUND(100.0 * JunCnt / NULLIF(SUM(JunCnt) OVER (PARTITION BY t.GranteeID, t.AgencyID, t.ServiceSiteID, t.WicStatus), 0), 1), 0) AS JunPct,
       IFNULL(ROUND(100.0 * JulCnt / NULLIF(SUM(JulCnt) OVER (PARTITION BY t.GranteeID, t.AgencyID, t.ServiceSiteID, t.WicStatus), 0), 1), 0) AS JulPct,
       IFNULL(ROUND(100.0 * AugCnt / NULLIF(SUM(AugCnt) OVER (PARTITION BY t.GranteeID, t.AgencyID, t.ServiceSiteID, t.WicStatus), 0), 1), 0) AS AugPct,
       IFNULL(ROUND(100.0 * SepCnt / NULLIF(SUM(SepCnt) OVER (PARTITION BY t.GranteeID, t.AgencyID, t.ServiceSiteID, t.WicStatus), 0), 1), 0) AS SepPct
FROM counted t, fiscal p
ORDER BY t.GranteeID, CASE WHEN t.AgencyID = 'ZZZ' THEN 1 ELSE 0 END, t.AgencyID, t.ServiceSiteID, t.WicStatus, t.Priority;
