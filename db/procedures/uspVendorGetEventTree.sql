-- uspVendorGetEventTree: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The events of the vendors in @pVendorIDs and/or the events in @pEventIDs (comma-separated lists; all when not
-- given), with their follow-up tree (059 VendorManager.GetEventTree, read by GetVendorEvents and
-- GetFollowupActivities for the vendor folder's Event Log): the first result names the data set and the tables of
-- the others (as DBUtil.TransformDataSet reads it), then VendorEvent (the events, started from @pStartDate through
-- @pEndDate when given), EventRelationship (event to its follow-ups), FollowupRelationship (follow-up to its
-- follow-ups) and FollowupActivity (the follow-ups of those vendors), their columns named as the properties of the
-- business objects that 037 Translator fills from them.
-- Parameters: @pVendorIDs varchar(8000), @pEventIDs varchar(8000), @pFollowupIDs varchar(8000), @pStartDate varchar(30), @pEndDate varchar(30)
SET NOCOUNT ON;
SELECT 'VendorEventTree' AS DataSetName, 1 AS TableID, 'VendorEvent' AS TableName
UNION ALL SELECT NULL, 2, 'EventRelationship'
UNION ALL SELECT NULL, 3, 'FollowupRelationship'
UNION ALL SELECT NULL, 4, 'FollowupActivity';
SELECT e.EVENTID AS EventId, e.EVENTID AS OccurenceID, e.VENDORID AS VendorId, e.UPDATERECORD AS UpdateRecordCode,
       e.DESCRIPTION AS Description, e.STARTDATE AS StartDate, e.TYPE AS Type, e.SANCTIONPOINTS AS SanctionPoints,
       e.USERID AS UserId, e.APPLYUPTO AS ExpirationDate, e.ACTIONDATE AS ActionDate, e.CREATEUSERID AS CreateUserId,
       e.CREATEDTTM AS CreateDate, e.MODIFYUSERID AS ModifyUserId, e.MODIFYDTTM AS ModifyDate, e.SUBTYPE AS SubType
FROM EVENT e
WHERE (@pVendorIDs IS NULL OR ',' + @pVendorIDs + ',' LIKE '%,' + e.VENDORID + ',%')
  AND (@pEventIDs IS NULL OR ',' + @pEventIDs + ',' LIKE '%,' + CAST(e.EVENTID AS varchar(10)) + ',%')
  AND (@pStartDate IS NULL OR e.STARTDATE >= @pStartDate)
  AND (@pEndDate IS NULL OR e.STARTDATE < DATEADD(day, 1, @pEndDate))
ORDER BY e.STARTDATE, e.EVENTID;
SELECT r.EVENTID AS EventId, r.FOLLOWUPACTIVITYID AS FollowupActivityId, r.EVENTTYPE AS EventTypeCode
FROM EVENTRELATIONSHIP r
INNER JOIN EVENT e ON e.EVENTID = r.EVENTID
WHERE (@pVendorIDs IS NULL OR ',' + @pVendorIDs + ',' LIKE '%,' + e.VENDORID + ',%')
  AND (@pEventIDs IS NULL OR ',' + @pEventIDs + ',' LIKE '%,' + CAST(e.EVENTID AS varchar(10)) + ',%');
SELECT r.PARENTFOLLOWUPACTIVITYID AS ParentFollowupActivityId, r.CHILDFOLLOWUPACTIVITYID AS ChildFollowupActivityId,
       r.CHILDFOLLOWUPACTIVITYTYPE AS ChildFollowupActivityTypeCode
FROM FOLLOWUPRELATIONSHIP r
INNER JOIN FOLLOWUPACTIVITY f ON f.FOLLOWUPACTIVITYID = r.PARENTFOLLOWUPACTIVITYID
WHERE f.VENDORID IN (SELECT e.VENDORID FROM EVENT e
                     WHERE (@pVendorIDs IS NULL OR ',' + @pVendorIDs + ',' LIKE '%,' + e.VENDORID + ',%')
                       AND (@pEventIDs IS NULL OR ',' + @pEventIDs + ',' LIKE '%,' + CAST(e.EVENTID AS varchar(10)) + ',%'));
SELECT f.FOLLOWUPACTIVITYID AS FollowUpActivityId, f.FOLLOWUPACTIVITYID AS OccurenceID, f.VENDORID AS VendorId,
       f.STARTDATE AS StartDate, f.TYPE AS Type, f.SANCTIONPOINTS AS SanctionPoints, f.ACTIONDATE AS ActionDate,
       f.APPLYUPTO AS ExpirationDate, f.USERID AS UserId, f.UPDATERECORD AS UpdateRecordCode,
       f.CREATEUSERID AS CreateUserId, f.CREATEDTTM AS CreateDate, f.MODIFYUSERID AS ModifyUserId,
       f.MODIFYDTTM AS ModifyDate, f.DESCRIPTION AS Description, f.SUBTYPE AS SubType
FROM FOLLOWUPACTIVITY f
WHERE f.VENDORID IN (SELECT e.VENDORID FROM EVENT e
                     WHERE (@pVendorIDs IS NULL OR ',' + @pVendorIDs + ',' LIKE '%,' + e.VENDORID + ',%')
                       AND (@pEventIDs IS NULL OR ',' + @pEventIDs + ',' LIKE '%,' + CAST(e.EVENTID AS varchar(10)) + ',%'))
ORDER BY f.STARTDATE, f.FOLLOWUPACTIVITYID;
