-- uspGetSavedVendorHRFY: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The values a fiscal year's saved high-risk analysis found, a row a vendor and criterion (059 VendorManager
-- .GetSavedHighRiskValues, which fills dsVendorHighRiskResults.Results: VendorID, TIP, Value).
-- Parameters: @FiscalYear char(4)
SET NOCOUNT ON;
SELECT r.VendorID, c.Tip AS TIP, d.Value
FROM HighRiskAnalysisResults r
INNER JOIN HighRiskAnalysisResultsDetails d ON d.HighRiskAnalysisResultsID = r.HighRiskAnalysisResultsID
INNER JOIN HighRiskFiscalYearCriteria c ON c.FiscalYear = r.FiscalYear AND c.HighRiskCriteriaID = d.HighRiskCriteriaID
WHERE r.FiscalYear = @FiscalYear;
