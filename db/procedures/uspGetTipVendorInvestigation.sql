-- uspGetTipVendorInvestigation: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The high-risk criteria a vendor met in the TIP analysis saved for a fiscal year, a row a criterion with its Tip and the
-- vendor's value (059 VendorManager.GetTipVendorInvestigation; Initiate Compliance Investigation ticks and scores them).
-- Parameters: @VendorID varchar, @FiscalYear char(4), @FiscalYearStart date, @FiscalYearEnd date
SET NOCOUNT ON;
SELECT c.Tip, d.Value
FROM HighRiskAnalysisResults r
INNER JOIN HighRiskAnalysisResultsDetails d ON d.HighRiskAnalysisResultsID = r.HighRiskAnalysisResultsID
INNER JOIN HighRiskCriteria c ON c.HighRiskCriteriaID = d.HighRiskCriteriaID
WHERE r.VendorID = @VendorID AND r.FiscalYear = @FiscalYear AND r.TipAnalysis = 'Y' AND d.RiskScore > 0;
