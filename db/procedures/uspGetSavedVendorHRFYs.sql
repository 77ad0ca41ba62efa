-- uspGetSavedVendorHRFYs: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The fiscal years whose high-risk analysis was saved (059 VendorManager.GetHighRiskFiscalYears; High Risk Analysis lists
-- them beside the current and next one), newest first.
SET NOCOUNT ON;
SELECT DISTINCT FiscalYear FROM HighRiskAnalysisResults WHERE FiscalYear IS NOT NULL ORDER BY FiscalYear DESC;
