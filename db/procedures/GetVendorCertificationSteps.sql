-- GetVendorCertificationSteps: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- A vendor's authorization steps for one contract period (059 VendorManager.GetCompletedVendorCertificationSteps,
-- for the vendor folder's Application tab, 036 ctlEvents.PopulateApplicationTab, which shows column 1 as the node
-- text and marks the step done when column 2 is not NULL): every active step by priority, and any other step done
-- in the period, with the first date the vendor completed it from @StartDate through the day @EndDate (no end when
-- @EndDate is NULL), NULL when not done.
-- Parameters: @VendorID varchar(6), @StartDate datetime, @EndDate datetime
SET NOCOUNT ON;
SELECT s.StepID, s.Description, MIN(c.DateCompleted) AS DateCompleted
FROM VendorCertificationSteps s
LEFT JOIN VendorCompletedCertificationSteps c ON c.StepID = s.StepID AND c.VendorID = @VendorID
     AND c.DateCompleted >= @StartDate AND (@EndDate IS NULL OR DATEDIFF(day, c.DateCompleted, @EndDate) >= 0)
GROUP BY s.StepID, s.Description, s.Active, s.Priority
HAVING s.Active = 'Y' OR MIN(c.DateCompleted) IS NOT NULL
ORDER BY s.Priority, s.StepID;
