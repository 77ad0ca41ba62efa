-- uspVendorGetAllEventsFollowups: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The event and follow-up types (reference dictionary EVENTTYPE) not grouped under the sub-tabs in @pExcludeTabIDs
-- (059 VendorManager.GetAllEventsFollowups: the types 040 frmMaintainEventFollowupGroupings_Edit offers to add to a
-- sub-tab). The first result names the data set and the table of the second.
-- Parameters: @pExcludeTabIDs varchar(8000)
SET NOCOUNT ON;
SELECT 'EventsFollowups' AS DataSetName, 1 AS TableID, 'EventsFollowups' AS TableName;
SELECT d.EXTERNALID, d.DESCRIPTION FROM REFERENCEDICTIONARY d
WHERE d.CATEGORY = 'EVENTTYPE'
  AND d.EXTERNALID NOT IN (SELECT g.EXTERNALID FROM VENDORSUBTABEVENTSFOLLOWUPS g
                           WHERE ',' + @pExcludeTabIDs + ',' LIKE '%,' + CAST(g.TABID AS varchar(10)) + ',%')
ORDER BY d.DESCRIPTION;
