-- uspReportMIMETO_OverallMetrics: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this
-- file. Every synchronization of the remote machines, newest first (065's MIMETO Overall Metrics grid).
-- Parameters:
SET NOCOUNT ON;
SELECT * FROM V_MIMETO_SYNCMETRICS ORDER BY StartDateTime DESC, ID DESC;
