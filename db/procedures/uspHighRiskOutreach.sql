-- uspHighRiskOutreach: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The Reported Participation High-Risk Outreach report (044 RPTRdmdRptdOutreach, report type 3, from 062
-- frmStateOfficeReportList): the participants reported as participating (CASELOADCOUNT RPTEDTHISMONTH) in each month of
-- the federal fiscal year (October to September) up to @reptEndMonthInt (CCYYMM), each once a month, by agency, WIC
-- status and priority; the average a month over the months up to @reptEndMonthInt, and each month's count as a percent
-- of the agency's participants of that WIC status that month (the priorities' share). @ReportBy: 0 each agency (the
-- agency @AgencyID alone when given), 1 the state ('ZZZ'), 3 both. Columns in the order the caller copies them.
-- Parameters: @ReportBy int, @reptEndMonthInt int, @AgencyID char(3)
SET NOCOUNT ON;
WITH fiscal AS (SELECT e, fy, (e / 100) * 12 + e % 100 - (fy * 12 + 10) + 1 AS n,
                  (fy + 0) * 100 + 10 AS OctCYM, (fy + 0) * 100 + 11 AS NovCYM, (fy + 0) * 100 + 12 AS DecCYM, (fy + 1) * 100 + 1 AS JanCYM, (fy + 1) * 100 + 2 AS FebCYM, (fy + 1) * 100 + 3 AS MarCYM, (fy + 1) * 100 + 4 AS AprCYM, (fy + 1) * 100 + 5 AS MayCYM, (fy + 1) * 100 + 6 AS JunCYM, (fy + 1) * 100 + 7 AS JulCYM, (fy + 1) * 100 + 8 AS AugCYM, (fy + 1) * 100 + 9 AS SepCYM
           FROM (SELECT CAST(@reptEndMonthInt AS INTEGER) AS e,
                        CASE WHEN CAST(@reptEndMonthInt AS INTEGER) % 100 >= 10 THEN CAST(@reptEndMonthInt AS INTEGER) / 100 ELSE CAST(@reptEndMonthInt AS INTEGER) / 100 - 1 END AS fy)),
     reported AS (SELECT c.* FROM CASELOADCOUNT c, fiscal p
           WHERE c.RPTEDTHISMONTH = 'Y' AND c.PARTICIPATIONCYM BETWEEN p.fy * 100 + 10 AND p.e
             AND c.STATEWICID NOT IN ('PAIDNISS', 'FICOMPBY', 'FICOMPLY')),
     scoped AS (SELECT r.AGENCYID AS AgencyID, a.NAME AS AgencyName, r.WICSTATUS, r.PRIORITY, r.PARTICIPATIONCYM, r.STATEWICID
           FROM reported r JOIN AGENCY a ON a.AGENCYID = r.AGENCYID
           WHERE CAST(@ReportBy AS INTEGER) IN (0, 3) AND (IFNULL(@AgencyID, '') = '' OR r.AGENCYID = @AgencyID)
           UNION ALL
           SELECT 'ZZZ', 'State', r.WICSTATUS, r.PRIORITY, r.PARTICIPATIONCYM, r.STATEWICID
           FROM reported r WHERE CAST(@ReportBy AS INTEGER) IN (1, 3)),
     counted AS (SELECT x.AgencyID, x.AgencyName, x.WICSTATUS AS WicStatus, IFNULL(x.PRIORITY, '') AS Priority,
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
           FROM scoped x, fiscal p
           GROUP BY x.AgencyID, x.AgencyName, x.WICSTATUS, IFNULL(x.PRIORITY, ''))
SELECT t.AgencyID, t.AgencyName, t.WicStatus, t.Priority,
       OctCnt, NovCnt, DecCnt, JanCnt, FebCnt, MarCnt, AprCnt, MayCnt, JunCnt, JulCnt, AugCnt, SepCnt,
       ROUND(1.0 * (OctCnt + NovCnt + DecCnt + JanCnt + FebCnt + MarCnt + AprCnt + MayCnt + JunCnt + JulCnt + AugCnt + SepCnt) / p.n, 2) AS AvgCnt,
       IFNULL(ROUND(100.0 * OctCnt / NULLIF(SUM(OctCnt) OVER (PARTITION BY t.AgencyID, t.WicStatus), 0), 1), 0) AS OctPct,
       IFNULL(ROUND(100.0 * NovCnt / NULLIF(SUM(NovCnt) OVER (PARTITION BY t.AgencyID, t.WicStatus), 0), 1), 0) AS NovPct,
       IFNULL(ROUND(100.0 * DecCnt / NULLIF(SUM(DecCnt) OVER (PARTITION BY t.AgencyID, t.WicStatus), 0), 1), 0) AS DecPct,
       IFNULL(ROUND(100.0 * JanCnt / NULLIF(SUM(JanCnt) OVER (PARTITION BY t.AgencyID, t.WicStatus), 0), 1), 0) AS JanPct,
       IFNULL(ROUND(100.0 * FebCnt / NULLIF(SUM(FebCnt) OVER (PARTITION BY t.AgencyID, t.WicStatus), 0), 1), 0) AS FebPct,
       IFNULL(ROUND(100.0 * MarCnt / NULLIF(SUM(MarCnt) OVER (PARTITION BY t.AgencyID, t.WicStatus), 0), 1), 0) AS MarPct,
       IFNULL(ROUND(100.0 * AprCnt / NULLIF(SUM(AprCnt) OVER (PARTITION BY t.AgencyID, t.WicStatus), 0), 1), 0) AS AprPct,
       IFNULL(ROUND(100.0 * MayCnt / NULLIF(SUM(MayCnt) OVER (PARTITION BY t.AgencyID, t.WicStatus), 0), 1), 0) AS MayPct,
       IFNULL(ROUND(100.0 * JunCnt / NULLIF(SUM(JunCnt) OVER (PARTITION BY t.AgencyID, t.WicStatus), 0), 1), 0) AS JunPct,
       IFNULL(ROUND(100.0 * JulCnt / NULLIF(SUM(JulCnt) OVER (PARTITION BY t.AgencyID, t.WicStatus), 0), 1), 0) AS JulPct,
       IFNULL(ROUND(100.0 * AugCnt / NULLIF(SUM(AugCnt) OVER (PARTITION BY t.AgencyID, t.WicStatus), 0), 1), 0) AS AugPct,
       IFNULL(ROUND(100.0 * SepCnt / NULLIF(SUM(SepCnt) OVER (PARTITION BY t.AgencyID, t.WicStatus), 0), 1), 0) AS SepPct
FROM counted t, fiscal p
ORDER BY CASE WHEN t.AgencyID = 'ZZZ' THEN 1 ELSE 0 END, t.AgencyID, t.WicStatus, t.Priority;
