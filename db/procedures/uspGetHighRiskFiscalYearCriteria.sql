-- uspGetHighRiskFiscalYearCriteria: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The high-risk criteria a fiscal year's analysis was saved with (059 VendorManager.GetHighRiskFiscalYearCriteria; High
-- Risk Analysis shows a saved fiscal year by them).
-- Parameters: @FiscalYear char(4)
SET NOCOUNT ON;
SELECT HighRiskCriteriaID, Name, AutoAssign, Operator, Value, Tip, Factor, Include, SortOrder, Description, Description2,
       ValueFormat, DefaultValue
FROM HighRiskFiscalYearCriteria WHERE FiscalYear = @FiscalYear ORDER BY SortOrder;
