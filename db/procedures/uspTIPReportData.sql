-- uspTIPReportData: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The vendor integrity profile (TIP) of a federal fiscal year (059 VendorManager.GetTipReportListItems, from 064
-- frmGenerateIntegrityProfile, which writes it to a file): a row a vendor authorized by @EndDate (VENDOR with its store
-- type's VENDORTYPE, its physical address, the state's code), with what its log holds from @StartDate through @EndDate:
-- food instruments paid at it (total, months), trainings attended (TRAININGATTENDED, type 3 interactive), monitoring
-- visits, compliance buys, inventory audits, a compliance investigation opened ('C'), sanctions (SANCTION type 1 a
-- warning, 2 a civil money penalty, others state sanctions where not federal), events and follow-ups by type (25
-- Disqualification, 63 Fine, 8 Termination, 24 Admin Review, 59 SNAP Action: the first referral), its agreement ending,
-- and its TIP high-risk analysis of the year (HighRiskAnalysisResults, TipAnalysis 'Y'; a flag a criterion letter met).
-- The violation kinds and sanction reasons of the file are counted 0: no table of the tree records them.
-- Parameters: @StartDate datetime, @EndDate datetime
SET NOCOUNT ON;
SELECT (SELECT STATECD FROM STATEPROFILE LIMIT 1) AS AgencyCode, v.VENDORID AS VendorID, IFNULL(v.TRADENAME, '') AS TRADENAME,
       v.STORETYPEID, st.VENDORTYPE AS VendorType, IFNULL(v.FSAUTHORIZATIONNUMBER, '') AS FSAUTHORIZATIONNUMBER,
       v.AUTHORIZATIONDATE AS AuthorizationDate, v.DATEINITCONTRACT, v.CONTRACTSTARTDATE AS ContractStartDate,
       a.PHYSICALADDRESS1, a.PHYSICALADDRESS2, a.PHYSICALCITY, a.PHYSICALSTATECD, a.PHYSICALZIPCODE,
       (SELECT SUM(f.PAIDAMT) FROM FOODINSTRUMENT f WHERE f.VENDORID = v.VENDORID AND date(f.PAIDDATE) BETWEEN date(@StartDate) AND date(@EndDate)) AS TotalAmountRedeemed,
       (SELECT COUNT(DISTINCT strftime('%Y%m', f.PAIDDATE)) FROM FOODINSTRUMENT f WHERE f.VENDORID = v.VENDORID AND date(f.PAIDDATE) BETWEEN date(@StartDate) AND date(@EndDate)) AS CountOfMonthsRedeemed,
       (SELECT COUNT(*) FROM TRAININGATTENDED t WHERE t.VENDORID = v.VENDORID AND date(t.DATEATTENDED) BETWEEN date(@StartDate) AND date(@EndDate)) AS TrainingAttended,
       (SELECT COUNT(*) FROM TRAININGATTENDED t WHERE t.VENDORID = v.VENDORID AND t.TRAININGTYPE = '3' AND date(t.DATEATTENDED) BETWEEN date(@StartDate) AND date(@EndDate)) AS InteractiveTrainingAttended,
       (SELECT COUNT(*) FROM MONITORINGVISIT m WHERE m.VENDORID = v.VENDORID AND date(m.VISITDATE) BETWEEN date(@StartDate) AND date(@EndDate)) AS NumberOfMonitoringVisits,
       (SELECT COUNT(*) FROM COMPLIANCEBUY c WHERE c.VENDORID = v.VENDORID AND date(c.FIRSTDATETOUSE) BETWEEN date(@StartDate) AND date(@EndDate)) AS NumComplianceBuys,
       (SELECT COUNT(*) FROM InvAudit i WHERE i.VENDORID = v.VENDORID AND date(i.AuditDate) BETWEEN date(@StartDate) AND date(@EndDate)) AS NumInventoryAudits,
       CASE WHEN EXISTS (SELECT 1 FROM VendorInvestigation i WHERE i.VendorID = v.VENDORID AND date(i.DateInitiated) BETWEEN date(@StartDate) AND date(@EndDate)) THEN 'C' ELSE '' END AS ComplianceInvestigation,
       '' AS FromOutsideOfSystem,
       (SELECT COUNT(*) FROM SANCTION s WHERE s.VENDORID = v.VENDORID AND s.TYPE = '1' AND date(s.OCCURREDDATE) BETWEEN date(@StartDate) AND date(@EndDate)) AS SanctionWarningLetter,
       (SELECT COUNT(*) FROM SANCTION s WHERE s.VENDORID = v.VENDORID AND s.TYPE = '2' AND date(s.OCCURREDDATE) BETWEEN date(@StartDate) AND date(@EndDate)) AS SanctionCivilMoneyPenalty,
       (SELECT COUNT(*) FROM SANCTION s WHERE s.VENDORID = v.VENDORID AND s.TYPE NOT IN ('1', '2') AND IFNULL(s.FEDERAL, 'N') <> 'Y' AND date(s.OCCURREDDATE) BETWEEN date(@StartDate) AND date(@EndDate)) AS StateSanction,
       (SELECT COUNT(*) FROM SANCTION s WHERE s.VENDORID = v.VENDORID AND s.TYPE NOT IN ('1', '2') AND s.FEDERAL = 'Y' AND date(s.OCCURREDDATE) BETWEEN date(@StartDate) AND date(@EndDate)) AS SanctionOther,
       IFNULL(e.Disqualified, 0) AS SanctionDisqualified, IFNULL(e.Fined, 0) AS SanctionFined,
       IFNULL(e.Terminated, 0) AS VendorAgreementTerminated, IFNULL(e.Reviews, 0) AS NumAdministrativeReviews,
       CASE WHEN e.Reviews > 0 THEN 'Y' ELSE '' END AS AdministrativeReviews, e.FirstSNAP AS FirstDateReferredToSNAP,
       CASE WHEN date(v.CONTRACTENDDATE) BETWEEN date(@StartDate) AND date(@EndDate) THEN 1 ELSE 0 END AS VendorAgreementExpired,
       0 AS OverCharged, 0 AS ChargedForFoodsNotRedeemed, 0 AS SubstitutedNonFood, 0 AS Trafficked,
       0 AS ReasonForSanctionT, 0 AS ReasonForSanctionA, 0 AS ReasonForSanctionI, 0 AS ReasonForSanctionO, 0 AS ReasonForSanctionR,
       0 AS ReasonForSanctionF, 0 AS ReasonForSanctionC, 0 AS ReasonForSanctionFSP, 0 AS ReasonForSanctionU, 0 AS ReasonForSanctionV,
       CASE WHEN h.HighRiskScore = 'Y' THEN 1 ELSE 0 END AS HighRisk, CASE WHEN h.HighRiskScore = 'Y' THEN 1 ELSE 0 END AS HighRiskFromAnalysis,
       IFNULL(h.A, 0) AS HighRisk_A, IFNULL(h.B, 0) AS HighRisk_B, IFNULL(h.C, 0) AS HighRisk_C, IFNULL(h.D, 0) AS HighRisk_D,
       IFNULL(h.E, 0) AS HighRisk_E, IFNULL(h.F, 0) AS HighRisk_F, IFNULL(h.G, 0) AS HighRisk_G, IFNULL(h.H, 0) AS HighRisk_H,
       IFNULL(h.I, 0) AS HighRisk_I, IFNULL(h.J, 0) AS HighRisk_J, IFNULL(h.K, 0) AS HighRisk_K, IFNULL(h.L, 0) AS HighRisk_L,
       IFNULL(h.M, 0) AS HighRisk_M, IFNULL(h.N, 0) AS HighRisk_N, IFNULL(h.O, 0) AS HighRisk_O, IFNULL(h.P, 0) AS HighRisk_P,
       IFNULL(h.Q, 0) AS HighRisk_Q, IFNULL(h.R, 0) AS HighRisk_R, IFNULL(h.S, 0) AS HighRisk_S, IFNULL(h.T, 0) AS HighRisk_T,
       IFNULL(h.U, 0) AS HighRisk_U, IFNULL(h.V, 0) AS HighRisk_V, IFNULL(h.W, 0) AS HighRisk_W, IFNULL(h.X, 0) AS HighRisk_X
FROM VENDOR v
LEFT JOIN STORETYPE st ON st.STORETYPEID = v.STORETYPEID
LEFT JOIN v_Vendor_Addresses a ON a.VendorID = v.VENDORID
LEFT JOIN (SELECT p.VENDORID, SUM(p.TYPE = 25) AS Disqualified, SUM(p.TYPE = 63) AS Fined, SUM(p.TYPE = 8) AS Terminated,
                  SUM(p.TYPE = 24) AS Reviews, MIN(CASE WHEN p.TYPE = 59 THEN p.STARTDATE END) AS FirstSNAP
           FROM (SELECT VENDORID, TYPE, STARTDATE FROM EVENT UNION ALL SELECT VENDORID, TYPE, STARTDATE FROM FOLLOWUPACTIVITY) p
           WHERE date(p.STARTDATE) BETWEEN date(@StartDate) AND date(@EndDate)
           GROUP BY p.VENDORID) e ON e.VENDORID = v.VENDORID
LEFT JOIN (SELECT r.VendorID, MAX(r.HighRiskScore) AS HighRiskScore,
             SUM(substr(c.Tip, 1, 1) = 'A') AS A, SUM(substr(c.Tip, 1, 1) = 'B') AS B, SUM(substr(c.Tip, 1, 1) = 'C') AS C, SUM(substr(c.Tip, 1, 1) = 'D') AS D,
             SUM(substr(c.Tip, 1, 1) = 'E') AS E, SUM(substr(c.Tip, 1, 1) = 'F') AS F, SUM(substr(c.Tip, 1, 1) = 'G') AS G, SUM(substr(c.Tip, 1, 1) = 'H') AS H,
             SUM(substr(c.Tip, 1, 1) = 'I') AS I, SUM(substr(c.Tip, 1, 1) = 'J') AS J, SUM(substr(c.Tip, 1, 1) = 'K') AS K, SUM(substr(c.Tip, 1, 1) = 'L') AS L,
             SUM(substr(c.Tip, 1, 1) = 'M') AS M, SUM(substr(c.Tip, 1, 1) = 'N') AS N, SUM(substr(c.Tip, 1, 1) = 'O') AS O, SUM(substr(c.Tip, 1, 1) = 'P') AS P,
             SUM(substr(c.Tip, 1, 1) = 'Q') AS Q, SUM(substr(c.Tip, 1, 1) = 'R') AS R, SUM(substr(c.Tip, 1, 1) = 'S') AS S, SUM(substr(c.Tip, 1, 1) = 'T') AS T,
             SUM(substr(c.Tip, 1, 1) = 'U') AS U, SUM(substr(c.Tip, 1, 1) = 'V') AS V, SUM(substr(c.Tip, 1, 1) = 'W') AS W, SUM(substr(c.Tip, 1, 1) = 'X') AS X
           FROM HighRiskAnalysisResults r
           LEFT JOIN HighRiskAnalysisResultsDetails d ON d.HighRiskAnalysisResultsID = r.HighRiskAnalysisResultsID AND d.RiskScore > 0
           LEFT JOIN HighRiskCriteria c ON c.HighRiskCriteriaID = d.HighRiskCriteriaID
           WHERE r.TipAnalysis = 'Y' AND r.FiscalYear = strftime('%Y', @EndDate)
           GROUP BY r.VendorID) h ON h.VendorID = v.VENDORID
WHERE date(v.AUTHORIZATIONDATE) <= date(@EndDate)
ORDER BY v.VENDORID;
