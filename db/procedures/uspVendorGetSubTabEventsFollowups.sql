-- uspVendorGetSubTabEventsFollowups: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this
-- file. The event and follow-up types grouped under the sub-tabs in @pTabIDs (a comma-separated list;
-- VENDORSUBTABEVENTSFOLLOWUPS; 059 VendorManager.GetSubTabEventsFollowups: 036 ctlEventsTab lists the vendor's
-- occurrences of these types, 040 frmMaintainEventFollowupGroupings_Edit shows them as selected and copies a row's
-- EXTERNALID and DESCRIPTION by position: they come first). The first result names the data set and the table of the
-- second.
-- Parameters: @pTabIDs varchar(8000)
SET NOCOUNT ON;
SELECT 'EventsFollowups' AS DataSetName, 1 AS TableID, 'EventsFollowups' AS TableName;
SELECT EXTERNALID, DESCRIPTION, TABID FROM VENDORSUBTABEVENTSFOLLOWUPS
WHERE ',' + @pTabIDs + ',' LIKE '%,' + CAST(TABID AS varchar(10)) + ',%'
ORDER BY DESCRIPTION;
