-- uspSummaryStatistics_DPE: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The adjunctive (DPE) profile of the Summary Statistics Supplemental report (044
-- SupplementalStatisticsSummary.GetDPEProfile, from 062 frmStateOfficeReportList), as 044's GetDPEDataSet built it: the
-- participants enrolled and reported in the month of @LastOfMonth (CASELOADCOUNTENROLLMENT and CASELOADCOUNT, program 0)
-- who had a certification in effect in the month (CERTCONTACT) and adjunctive items on their latest income screening
-- (IncomeContactAdjunctiveItem, ADJUNCTIVEINCOMEELIGIBILITY). RecordID 'DistinctTotal': a row a clinic and WIC status,
-- DistinctTotal its participants (DPEID 0); 'ClinicTotal', 'AgencyTotal' and 'StateTotal': a row a clinic, agency or the
-- state ('ZZ' for the levels above), status and adjunctive item, DistinctTotal its participants and DPECount its rows.
-- WICStatusDesc and SORTORDER (P, B, N, I, C) from the member's WIC status.
-- Parameters: @LastOfMonth date
SET NOCOUNT ON;
WITH V AS (
    SELECT DISTINCT M.STATEWICID, CE.AGENCYID, A.NAME AS AGENCYNAME, CE.SERVICESITEID, S.SERVICESITENAME, M.WICSTATUS,
           CASE M.WICSTATUS WHEN 'B' THEN 'PostPartum BF' WHEN 'N' THEN 'PostPartum Non-BF' WHEN 'P' THEN 'Pregnant'
                            WHEN 'I' THEN 'Infant' WHEN 'C' THEN 'Child' ELSE '' END AS WicStatusDescription,
           CASE M.WICSTATUS WHEN 'B' THEN '2' WHEN 'N' THEN '3' WHEN 'P' THEN '1' WHEN 'I' THEN '4' WHEN 'C' THEN '5' ELSE '' END AS SortOrder,
           AI.ADJUNCTIVEID AS DPEID, AI.NAME AS DPENAME
    FROM MEMBER M
    JOIN CASELOADCOUNTENROLLMENT CE ON CE.STATEWICID = M.STATEWICID
                                   AND CE.PARTICIPATIONCYM = CAST(strftime('%Y%m', @LastOfMonth) AS int) AND CE.PROGRAMCODE = '0'
    JOIN CASELOADCOUNT CC ON CC.STATEWICID = CE.STATEWICID AND CC.PARTICIPATIONCYM = CE.PARTICIPATIONCYM AND CC.PROGRAMCODE = CE.PROGRAMCODE
    JOIN (SELECT STATEWICID, MAX(CERTEFFECTIVEDATE) AS CERTEFFECTIVEDATE FROM CERTCONTACT
          WHERE date(CERTEFFECTIVEDATE) <= date(@LastOfMonth) AND date(CERTENDDATE) >= date(@LastOfMonth, 'start of month')
          GROUP BY STATEWICID) LC ON LC.STATEWICID = CE.STATEWICID
    JOIN CERTCONTACT C ON C.CERTEFFECTIVEDATE = LC.CERTEFFECTIVEDATE AND C.STATEWICID = LC.STATEWICID
    JOIN IncomeContactAdjunctiveItem IA ON IA.STATEWICID = CE.STATEWICID
                                       AND IA.SCREENDATE = (SELECT MAX(SCREENDATE) FROM IncomeContactAdjunctiveItem WHERE STATEWICID = IA.STATEWICID)
    JOIN ADJUNCTIVEINCOMEELIGIBILITY AI ON AI.ADJUNCTIVEID = IA.ADJUNCTIVEID
    JOIN AGENCY A ON A.AGENCYID = CE.AGENCYID
    JOIN SERVICESITE S ON S.SERVICESITEID = CE.SERVICESITEID AND S.AGENCYID = CE.AGENCYID),
ST AS (SELECT MAX(SP.NAME) AS NAME FROM STATEPROFILE SP JOIN AGENCY AG ON AG.STATECD = SP.STATECD)
SELECT 'DistinctTotal' AS RecordID, (SELECT NAME FROM ST) AS StateName, AGENCYID AS LocalAgencyID, AGENCYNAME AS LocalAgencyDesc,
       SERVICESITEID AS LocalClinicID, SERVICESITENAME AS LocalClinicDesc, WicStatusDescription AS WICStatusDesc, SortOrder AS SORTORDER,
       COUNT(DISTINCT STATEWICID) AS DistinctTotal, 0 AS DPEID, ' ' AS DPENAME, 0 AS DPECount
FROM V GROUP BY AGENCYID, AGENCYNAME, SERVICESITEID, SERVICESITENAME, WicStatusDescription, SortOrder
UNION ALL
SELECT 'ClinicTotal', (SELECT NAME FROM ST), AGENCYID, AGENCYNAME, SERVICESITEID, SERVICESITENAME, WicStatusDescription, SortOrder,
       COUNT(DISTINCT STATEWICID), DPEID, DPENAME, COUNT(STATEWICID)
FROM V GROUP BY AGENCYID, AGENCYNAME, SERVICESITEID, SERVICESITENAME, WicStatusDescription, SortOrder, DPEID, DPENAME
UNION ALL
SELECT 'AgencyTotal', (SELECT NAME FROM ST), AGENCYID, AGENCYNAME, 'ZZ', 'ZZ', WicStatusDescription, SortOrder,
       COUNT(DISTINCT STATEWICID), DPEID, DPENAME, COUNT(STATEWICID)
FROM V GROUP BY AGENCYID, AGENCYNAME, WicStatusDescription, SortOrder, DPEID, DPENAME
UNION ALL
SELECT 'StateTotal', (SELECT NAME FROM ST), 'ZZ', 'ZZ', 'ZZ', 'ZZ', WicStatusDescription, SortOrder,
       COUNT(DISTINCT STATEWICID), DPEID, DPENAME, COUNT(STATEWICID)
FROM V GROUP BY WicStatusDescription, SortOrder, DPEID, DPENAME
ORDER BY 1, 2, 3, 4, 5, 6;
