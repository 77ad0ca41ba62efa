-- uspDeleteSavedVendorHRFY: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Save Analysis Results of High Risk Analysis (059 VendorManager.SaveHighRiskAnalysisResults) saves a fiscal year's
-- analysis anew: the results saved before for that fiscal year go, with their details.
-- Parameters: @FiscalYear char(4)
SET NOCOUNT ON;
DELETE FROM HighRiskAnalysisResultsDetails WHERE HighRiskAnalysisResultsID IN
    (SELECT HighRiskAnalysisResultsID FROM HighRiskAnalysisResults WHERE FiscalYear = @FiscalYear);
DELETE FROM HighRiskAnalysisResults WHERE FiscalYear = @FiscalYear;
