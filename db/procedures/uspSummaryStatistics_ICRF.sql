-- uspSummaryStatistics_ICRF: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The infant and child risk factor section of the Summary Statistics Supplemental report (044
-- SupplementalStatisticsSummary.GetInfantChildRiskFactors into dsSummaryStatistics_ICRF, from 062
-- frmStateOfficeReportList), as 044's GetInfantChildRiskFactorDataSet built it: the infants and children enrolled and
-- reported in the month of @LastOfMonth (CASELOADCOUNTENROLLMENT and CASELOADCOUNT, program 0) with the risk factors of
-- their last certification in effect in the month (CERTCONTACT, RISKFACTOR), counted by age at the month end (InfantCount
-- and Age12Months under 12 months, Child12Count 12-23, Child13Count 12-35, Child25Count 24 and over, then the six-month
-- and twelve-month bands): a row a clinic and risk factor (DIV the statuses the risk factor is for) and each clinic's
-- distinct totals (every clinic of every agency, '0' where it had none), each agency's distinct totals, a row a risk
-- factor statewide (ReportTotal the participants) and the state's distinct totals ('ZZ' for the levels above).
-- Parameters: @LastOfMonth date
SET NOCOUNT ON;
WITH P AS (
    SELECT DISTINCT CE.AGENCYID, CE.SERVICESITEID, S.SERVICESITENAME, M.STATEWICID, C.CERTIFICATIONID,
           CASE WHEN date(M.DATEOFBIRTH) > date(@LastOfMonth, '-12 months') THEN 1 ELSE 0 END AS Infant0012,
           CASE WHEN date(M.DATEOFBIRTH) <= date(@LastOfMonth, '-12 months') AND date(M.DATEOFBIRTH) > date(@LastOfMonth, '-24 months') THEN 1 ELSE 0 END AS Child12,
           CASE WHEN date(M.DATEOFBIRTH) <= date(@LastOfMonth, '-12 months') AND date(M.DATEOFBIRTH) > date(@LastOfMonth, '-36 months') THEN 1 ELSE 0 END AS Child13,
           CASE WHEN date(M.DATEOFBIRTH) <= date(@LastOfMonth, '-24 months') THEN 1 ELSE 0 END AS Child25,
           CASE WHEN date(M.DATEOFBIRTH) <= date(@LastOfMonth, '-12 months') AND date(M.DATEOFBIRTH) > date(@LastOfMonth, '-18 months') THEN 1 ELSE 0 END AS Child1217,
           CASE WHEN date(M.DATEOFBIRTH) <= date(@LastOfMonth, '-18 months') AND date(M.DATEOFBIRTH) > date(@LastOfMonth, '-24 months') THEN 1 ELSE 0 END AS Child1823,
           CASE WHEN date(M.DATEOFBIRTH) <= date(@LastOfMonth, '-24 months') AND date(M.DATEOFBIRTH) > date(@LastOfMonth, '-30 months') THEN 1 ELSE 0 END AS Child2429,
           CASE WHEN date(M.DATEOFBIRTH) <= date(@LastOfMonth, '-30 months') AND date(M.DATEOFBIRTH) > date(@LastOfMonth, '-36 months') THEN 1 ELSE 0 END AS Child3035,
           CASE WHEN date(M.DATEOFBIRTH) <= date(@LastOfMonth, '-36 months') AND date(M.DATEOFBIRTH) > date(@LastOfMonth, '-48 months') THEN 1 ELSE 0 END AS Child3647,
           CASE WHEN date(M.DATEOFBIRTH) <= date(@LastOfMonth, '-48 months') THEN 1 ELSE 0 END AS Child4860
    FROM MEMBER M
    JOIN CASELOADCOUNTENROLLMENT CE ON CE.STATEWICID = M.STATEWICID AND CE.WICSTATUS IN ('I', 'C')
                                   AND CE.PARTICIPATIONCYM = CAST(strftime('%Y%m', @LastOfMonth) AS int) AND CE.PROGRAMCODE = '0'
    JOIN CASELOADCOUNT CC ON CC.STATEWICID = CE.STATEWICID AND CC.PARTICIPATIONCYM = CE.PARTICIPATIONCYM AND CC.PROGRAMCODE = CE.PROGRAMCODE
    JOIN SERVICESITE S ON S.SERVICESITEID = CE.SERVICESITEID AND S.AGENCYID = CE.AGENCYID
    JOIN (SELECT STATEWICID, MAX(CERTEFFECTIVEDATE) AS CERTEFFECTIVEDATE FROM CERTCONTACT
          WHERE date(CERTEFFECTIVEDATE) <= date(@LastOfMonth) AND date(CERTENDDATE) >= date(@LastOfMonth, 'start of month')
          GROUP BY STATEWICID) LC ON LC.STATEWICID = CE.STATEWICID
    JOIN CERTCONTACT C ON C.CERTEFFECTIVEDATE = LC.CERTEFFECTIVEDATE AND C.STATEWICID = LC.STATEWICID),
R AS (
    SELECT DISTINCT P.*, RR.RISKFACTORID, RR.DESCRIPTION AS RISKFACTORDESCRIPTION,
           CASE WHEN EXISTS (SELECT 1 FROM RISKFACTORREFERENCE F WHERE F.RISKFACTORID = RF.RISKFACTORID AND F.WICSTATUS = 'I')
                 AND EXISTS (SELECT 1 FROM RISKFACTORREFERENCE F WHERE F.RISKFACTORID = RF.RISKFACTORID AND F.WICSTATUS = 'C') THEN 'I,C'
                WHEN EXISTS (SELECT 1 FROM RISKFACTORREFERENCE F WHERE F.RISKFACTORID = RF.RISKFACTORID AND F.WICSTATUS = 'I') THEN 'I'
                WHEN EXISTS (SELECT 1 FROM RISKFACTORREFERENCE F WHERE F.RISKFACTORID = RF.RISKFACTORID AND F.WICSTATUS = 'C') THEN 'C'
                ELSE '' END AS DIVFlag
    FROM P
    JOIN RISKFACTOR RF ON RF.CERTIFICATIONID = P.CERTIFICATIONID
    JOIN (SELECT DISTINCT RISKFACTORID, AGECATEGORYID, WICSTATUS, DESCRIPTION FROM RISKFACTORREFERENCE) RR
      ON RR.RISKFACTORID = RF.RISKFACTORID AND RR.AGECATEGORYID = RF.AGECATEGORYID AND RR.WICSTATUS = RF.WICSTATUS),
B AS (
    SELECT AGENCYID, SERVICESITEID, RISKFACTORID, RISKFACTORDESCRIPTION, DIVFlag AS DIV,
           SUM(Infant0012) AS InfantCount, SUM(Child12) AS Child12Count, SUM(Child13) AS Child13Count, SUM(Child25) AS Child25Count,
           SUM(Infant0012) AS Infant0012, SUM(Child1217) AS Child1217, SUM(Child1823) AS Child1823, SUM(Child2429) AS Child2429,
           SUM(Child3035) AS Child3035, SUM(Child3647) AS Child3647, SUM(Child4860) AS Child4860, 0 AS ReportTotal
    FROM R GROUP BY AGENCYID, SERVICESITEID, RISKFACTORID, RISKFACTORDESCRIPTION, DIVFlag
    UNION ALL
    SELECT AGENCYID, SERVICESITEID, '0', 'CLINIC DISTINCT TOTALS', 'ZZ',
           SUM(Infant0012), SUM(Child12), SUM(Child13), SUM(Child25), SUM(Infant0012), SUM(Child1217), SUM(Child1823), SUM(Child2429),
           SUM(Child3035), SUM(Child3647), SUM(Child4860), 0
    FROM (SELECT DISTINCT AGENCYID, SERVICESITEID, STATEWICID, Infant0012, Child12, Child13, Child25, Child1217, Child1823, Child2429, Child3035, Child3647, Child4860 FROM P) D
    GROUP BY AGENCYID, SERVICESITEID),
ST AS (SELECT MAX(SP.NAME) AS NAME FROM STATEPROFILE SP JOIN AGENCY AG ON AG.STATECD = SP.STATECD)
SELECT (SELECT NAME FROM ST) AS StateName, A.AGENCYID AS LocalAgencyID, A.NAME AS LocalAgencyDesc,
       S1.SERVICESITEID AS LocalClinicID, S1.SERVICESITENAME AS LocalClinicDesc,
       IFNULL(B.RISKFACTORID, '0') AS RiskFactor, B.RISKFACTORDESCRIPTION AS RiskFactorDesc, B.DIV AS DIV,
       IFNULL(SUM(B.InfantCount), 0) AS InfantCount, IFNULL(SUM(B.Child12Count), 0) AS Child12Count,
       IFNULL(SUM(B.Child13Count), 0) AS Child13Count, IFNULL(SUM(B.Child25Count), 0) AS Child25Count,
       IFNULL(SUM(B.Infant0012), 0) AS Age12Months, IFNULL(SUM(B.Child1217), 0) AS Age12To18Months,
       IFNULL(SUM(B.Child1823), 0) AS Age18To24Months, IFNULL(SUM(B.Child2429), 0) AS Age24To30Months,
       IFNULL(SUM(B.Child3035), 0) AS Age30To36Months, IFNULL(SUM(B.Child3647), 0) AS Age36To48Months,
       IFNULL(SUM(B.Child4860), 0) AS Age48To60Months,
       SUM(CASE WHEN B.RISKFACTORDESCRIPTION IS NULL THEN 0 ELSE 1 END) AS AgencyRecCount,
       IFNULL(SUM(B.ReportTotal), 0) AS ReportTotal
FROM AGENCY A
JOIN SERVICESITE S1 ON S1.AGENCYID = A.AGENCYID
LEFT JOIN B ON B.SERVICESITEID = S1.SERVICESITEID AND B.AGENCYID = A.AGENCYID
GROUP BY A.AGENCYID, A.NAME, S1.SERVICESITEID, S1.SERVICESITENAME, B.RISKFACTORID, B.RISKFACTORDESCRIPTION, B.DIV
UNION ALL
SELECT (SELECT NAME FROM ST), D.AGENCYID, 'ZZ', 'ZZ', 'ZZ', '0', 'AGENCY DISTINCT TOTALS', 'ZZ',
       SUM(Infant0012), SUM(Child12), SUM(Child13), SUM(Child25), SUM(Infant0012), SUM(Child1217), SUM(Child1823), SUM(Child2429),
       SUM(Child3035), SUM(Child3647), SUM(Child4860), 0, 0
FROM (SELECT DISTINCT AGENCYID, STATEWICID, Infant0012, Child12, Child13, Child25, Child1217, Child1823, Child2429, Child3035, Child3647, Child4860 FROM P) D
GROUP BY D.AGENCYID
UNION ALL
SELECT (SELECT NAME FROM ST), 'ZZ', 'ZZ', 'ZZ', 'ZZ', D.RISKFACTORID, D.RISKFACTORDESCRIPTION, D.DIVFlag,
       SUM(Infant0012), SUM(Child12), SUM(Child13), SUM(Child25), SUM(Infant0012), SUM(Child1217), SUM(Child1823), SUM(Child2429),
       SUM(Child3035), SUM(Child3647), SUM(Child4860), 0, COUNT(D.STATEWICID)
FROM (SELECT DISTINCT STATEWICID, RISKFACTORID, RISKFACTORDESCRIPTION, DIVFlag, Infant0012, Child12, Child13, Child25, Child1217, Child1823, Child2429, Child3035, Child3647, Child4860 FROM R) D
GROUP BY D.RISKFACTORID, D.RISKFACTORDESCRIPTION, D.DIVFlag
UNION ALL
SELECT (SELECT NAME FROM ST), 'ZZ', 'ZZ', 'ZZ', 'ZZ', '0', 'STATE DISTINCT TOTALS', 'ZZ',
       SUM(Infant0012), SUM(Child12), SUM(Child13), SUM(Child25), SUM(Infant0012), SUM(Child1217), SUM(Child1823), SUM(Child2429),
       SUM(Child3035), SUM(Child3647), SUM(Child4860), 0, COUNT(D.STATEWICID)
FROM (SELECT DISTINCT STATEWICID, Infant0012, Child12, Child13, Child25, Child1217, Child1823, Child2429, Child3035, Child3647, Child4860 FROM P) D
ORDER BY 1, 2, 3, 4, 5;
