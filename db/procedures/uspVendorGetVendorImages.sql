-- uspVendorGetVendorImages: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- A vendor's scanned and uploaded documents (059 VendorManager.GetVendorImages: the vendor folder's Documents tab and an
-- event's attached documents, 064 ctlDocumentScanning), those that meet every filter given: comma-separated vendor ids,
-- event types (of the event, EVENT.TYPE, that the document's occurrence is; 57 is a document; with occurrence ids, also
-- of the follow-up it is) and occurrence ids (the document's occurrence or the one it is a follow-up under); the
-- date/time added; added from @pStartDate to @pEndDate. The first result names the data set and the table of the
-- second (@pDatasetName, @pTableNames), as DBUtil.TransformDataSet reads it; the second holds VENDORIMAGE's columns named
-- as @pSelectColumns names them ("[AddedDate] = [VENDORIMAGE].[ADDEDDTTM]", DBUtil.GetColumnsForSelect: the properties of
-- VendorImage, which the agents read the rows into), the image itself (CONTENTS) only when @pSelectColumns names it,
-- newest first.
-- Parameters: @pVendorIds varchar(8000), @pEventTypeIds varchar(8000), @pOccurenceIds varchar(8000), @pAddedDate datetime, @pStartDate datetime, @pEndDate datetime, @pUseSingleTableView bit, @pDatasetName varchar(128), @pTableNames varchar(1000), @pSelectColumns varchar(8000)
SET NOCOUNT ON;
SELECT @pDatasetName AS DataSetName, 1 AS TableID, @pTableNames AS TableName;
SELECT i.VendorId AS VendorId, i.ADDEDDTTM AS AddedDate, i.DOCUMENTIMAGETYPECD AS DocumentImageTypeCd, i.COMMENTS AS Comments,
       CASE WHEN CHARINDEX('CONTENTS', UPPER(ISNULL(@pSelectColumns, ''))) > 0 THEN i.CONTENTS END AS Contents,
       i.SHA512HASH AS SHA512Hash, i.CREATEUSERID AS CreateUserId, i.CREATEDTTM AS CreateDate, i.MODIFYUSERID AS ModifyUserId,
       i.MODIFYDTTM AS ModifyDate, i.DOCFILEEXTENSION AS DocFileExtension, i.OCCURENCEID AS OccurenceId
FROM VENDORIMAGE i
WHERE (@pVendorIds IS NULL OR ',' + @pVendorIds + ',' LIKE '%,' + i.VendorId + ',%')
  AND (@pEventTypeIds IS NULL OR EXISTS (SELECT 1 FROM EVENT e WHERE e.EVENTID = i.OCCURENCEID
                                         AND ',' + @pEventTypeIds + ',' LIKE '%,' + CAST(e.TYPE AS varchar(10)) + ',%')
       OR @pOccurenceIds IS NOT NULL AND EXISTS (SELECT 1 FROM FOLLOWUPACTIVITY f WHERE f.FOLLOWUPACTIVITYID = i.OCCURENCEID
                                         AND ',' + @pEventTypeIds + ',' LIKE '%,' + CAST(f.TYPE AS varchar(10)) + ',%'))
  AND (@pOccurenceIds IS NULL OR ',' + @pOccurenceIds + ',' LIKE '%,' + CAST(i.OCCURENCEID AS varchar(10)) + ',%'
       OR EXISTS (SELECT 1 FROM EVENTRELATIONSHIP r WHERE r.FOLLOWUPACTIVITYID = i.OCCURENCEID
                  AND ',' + @pOccurenceIds + ',' LIKE '%,' + CAST(r.EVENTID AS varchar(10)) + ',%')
       OR EXISTS (SELECT 1 FROM FOLLOWUPRELATIONSHIP r WHERE r.CHILDFOLLOWUPACTIVITYID = i.OCCURENCEID
                  AND ',' + @pOccurenceIds + ',' LIKE '%,' + CAST(r.PARENTFOLLOWUPACTIVITYID AS varchar(10)) + ',%'))
  AND (@pAddedDate IS NULL OR i.ADDEDDTTM = @pAddedDate)
  AND (@pStartDate IS NULL OR i.ADDEDDTTM >= @pStartDate)
  AND (@pEndDate IS NULL OR i.ADDEDDTTM <= @pEndDate)
ORDER BY i.ADDEDDTTM DESC;
