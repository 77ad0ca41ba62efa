-- uspHighRiskOutreach: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The Reported Participation High-Risk Outreach report (044 RPTRdmdRptdOutreach, report type 3, from 062
-- frmStateOfficeReportList): the participants reported as participating (CASELOADCOUNT RPTEDTHISMONTH) in each month of
-- the federal fiscal year (October to September) up to @reptEndMonthInt (CCYYMM), each once a month, by agency, WIC
-- status and priority; the average a month over the months up to @reptEndMonthInt, and each month's count as a percent
-- of the agency's participants of that WIC status that month (the priorities' share). @ReportBy: 0 each agency (the
-- agency @AgencyID alone when given), 1 the state ('ZZZ'), 3 both. Columns in the order the caller copies them.
-- Parameters: @ReportBy int, @reptEndMonthInt int, @AgencyID char(3)
SET NOCOUNT ON;
WITH p AS (SELECT e, fy, (e / 100) * 12 + e % 100 - (fy * 12 + 10) + 1 AS n
           FROM (SELECT CAST(@reptEndMonthInt AS INTEGER) AS e,
                        CASE WHEN CAST(@reptEndMonthInt AS INTEGER) % 100 >= 10 THEN CAST(@reptEndMonthInt AS INTEGER) / 100 ELSE CAST(@reptEndMonthInt AS INTEGER) / 100 - 1 END AS fy)),
     r AS (SELECT c.* FROM CASELOADCOUNT c, p
           WHERE c.RPTEDTHISMONTH = 'Y' AND c.PARTICIPATIONCYM BETWEEN p.fy * 100 + 10 AND p.e
             AND c.STATEWICID NOT IN ('PAIDNISS', 'FICOMPBY', 'FICOMPLY')),
     g AS (SELECT r.AGENCYID AS AgencyID, a.NAME AS AgencyName, r.WICSTATUS, r.PRIORITY, r.PARTICIPATIONCYM, r.STATEWICID
           FROM r JOIN AGENCY a ON a.AGENCYID = r.AGENCYID
           WHERE CAST(@ReportBy AS INTEGER) IN (0, 3) AND (IFNULL(@AgencyID, '') = '' OR r.AGENCYID = @AgencyID)
           UNION ALL
           SELECT 'ZZZ', 'State', r.WICSTATUS, r.PRIORITY, r.PARTICIPATIONCYM, r.STATEWICID
           FROM r WHERE CAST(@ReportBy AS INTEGER) IN (1, 3)),
     t AS (SELECT r.AgencyID, r.AgencyName, r.WICSTATUS AS WicStatus, IFNULL(r.PRIORITY, '') AS Priority,
       COUNT(DISTINCT CASE WHEN r.PARTICIPATIONCYM = (p.fy + 0) * 100 + 10 AND (p.fy + 0) * 100 + 10 <= p.e THEN r.STATEWICID END) AS OctCnt,
       COUNT(DISTINCT CASE WHEN r.PARTICIPATIONCYM = (p.fy + 0) * 100 + 11 AND (p.fy + 0) * 100 + 11 <= p.e THEN r.STATEWICID END) AS NovCnt,
       COUNT(DISTINCT CASE WHEN r.PARTICIPATIONCYM = (p.fy + 0) * 100 + 12 AND (p.fy + 0) * 100 + 12 <= p.e THEN r.STATEWICID END) AS DecCnt,
       COUNT(DISTINCT CASE WHEN r.PARTICIPATIONCYM = (p.fy + 1) * 100 + 1 AND (p.fy + 1) * 100 + 1 <= p.e THEN r.STATEWICID END) AS JanCnt,
       COUNT(DISTINCT CASE WHEN r.PARTICIPATIONCYM = (p.fy + 1) * 100 + 2 AND (p.fy + 1) * 100 + 2 <= p.e THEN r.STATEWICID END) AS FebCnt,
       COUNT(DISTINCT CASE WHEN r.PARTICIPATIONCYM = (p.fy + 1) * 100 + 3 AND (p.fy + 1) * 100 + 3 <= p.e THEN r.STATEWICID END) AS MarCnt,
       COUNT(DISTINCT CASE WHEN r.PARTICIPATIONCYM = (p.fy + 1) * 100 + 4 AND (p.fy + 1) * 100 + 4 <= p.e THEN r.STATEWICID END) AS AprCnt,
       COUNT(DISTINCT CASE WHEN r.PARTICIPATIONCYM = (p.fy + 1) * 100 + 5 AND (p.fy + 1) * 100 + 5 <= p.e THEN r.STATEWICID END) AS MayCnt,
       COUNT(DISTINCT CASE WHEN r.PARTICIPATIONCYM = (p.fy + 1) * 100 + 6 AND (p.fy + 1) * 100 + 6 <= p.e THEN r.STATEWICID END) AS JunCnt,
       COUNT(DISTINCT CASE WHEN r.PARTICIPATIONCYM = (p.fy + 1) * 100 + 7 AND (p.fy + 1) * 100 + 7 <= p.e THEN r.STATEWICID END) AS JulCnt,
       COUNT(DISTINCT CASE WHEN r.PARTICIPATIONCYM = (p.fy + 1) * 100 + 8 AND (p.fy + 1) * 100 + 8 <= p.e THEN r.STATEWICID END) AS AugCnt,
       COUNT(DISTINCT CASE WHEN r.PARTICIPATIONCYM = (p.fy + 1) * 100 + 9 AND (p.fy + 1) * 100 + 9 <= p.e THEN r.STATEWICID END) AS SepCnt
           FROM g r, p
           GROUP BY r.AgencyID, r.AgencyName, r.WICSTATUS, IFNULL(r.PRIORITY, ''))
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
FROM t, p
ORDER BY CASE WHEN t.AgencyID = 'ZZZ' THEN 1 ELSE 0 END, t.AgencyID, t.WicStatus, t.Priority;
