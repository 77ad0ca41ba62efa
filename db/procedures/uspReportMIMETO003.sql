-- uspReportMIMETO003: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file. The
-- synchronizations begun between two dates (065 frmGenerateReports: the overall data synchronization metrics report).
-- Parameters: @pBeginDate datetime, @pEndDate datetime
SET NOCOUNT ON;
SELECT * FROM V_MIMETO_SYNCMETRICS
WHERE (@pBeginDate IS NULL OR StartDateTime >= @pBeginDate) AND (@pEndDate IS NULL OR StartDateTime <= @pEndDate)
ORDER BY StartDateTime, ID;
