-- uspPreserveHighRiskFiscalYearCriteria: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from
-- this file. The high-risk criteria an analysis of a fiscal year is saved with (059 VendorManager
-- .SaveHighRiskAnalysisResults) are kept as that fiscal year's (HighRiskFiscalYearCriteria), in place of those kept before.
-- Parameters: @FiscalYear char(4)
SET NOCOUNT ON;
DELETE FROM HighRiskFiscalYearCriteria WHERE FiscalYear = @FiscalYear;
INSERT INTO HighRiskFiscalYearCriteria (FiscalYear, HighRiskCriteriaID, Name, AutoAssign, Operator, Value, Tip, Factor, Include,
    SortOrder, Description, Description2, ValueFormat, DefaultValue)
SELECT @FiscalYear, HighRiskCriteriaID, Name, AutoAssign, Operator, Value, Tip, Factor, Include, SortOrder, Description,
    Description2, ValueFormat, DefaultValue
FROM HighRiskCriteria;
