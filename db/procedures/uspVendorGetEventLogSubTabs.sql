-- uspVendorGetEventLogSubTabs: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The sub-tabs of a vendor folder's Event Log (VENDOREVENTLOGSUBTAB; 059 VendorManager.GetEventLogSubTabs, 040
-- frmMaintainEventFollowupGroupings lists them by NAME, keyed by TABID). The first result names the data set and
-- the table of the second, as DBUtil.TransformDataSet reads it.
SET NOCOUNT ON;
SELECT 'EventLogSubTabs' AS DataSetName, 1 AS TableID, 'EventLogSubTab' AS TableName;
SELECT TABID, NAME FROM VENDOREVENTLOGSUBTAB ORDER BY TABID;
