-- uspVendorGetAncestorEventFollowup: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The ancestry of a vendor's event or follow-up activity (059 VendorManager.GetAncestorEventFollowup, read by
-- GetParentChildActivitiesSummary and GetMonitoringEventsWithViolations, which take the first row): @pParentID
-- itself and every activity above it, a follow-up's parent through FOLLOWUPRELATIONSHIP (child to parent) or its
-- event through EVENTRELATIONSHIP, nearest first, those of vendor @pVendorID only. One row each: ParentID (the
-- EVENTID or FOLLOWUPACTIVITYID), TypeID (its TYPE), IsEvent (1 for an EVENT, 0 for a FOLLOWUPACTIVITY) and
-- AncestorLevel (0 for @pParentID). @pAncestors, a comma-separated list of types, keeps only those types;
-- @pWithViolations = 1 keeps only activities with a monitoring follow-up (TYPE 13) under them that found
-- violations (VIOLATION rows of its id), as the violations query that follows expects. Each left out when NULL.
-- Parameters: @pVendorID varchar(100), @pParentID varchar(300), @pWithViolations bit, @pAncestors varchar(300)
SET NOCOUNT ON;
WITH RECURSIVE ANCESTRY (ID, ISEVENT, LVL) AS (
    SELECT n.ID, n.ISEVENT, 0
    FROM (SELECT f.FOLLOWUPACTIVITYID AS ID, 0 AS ISEVENT FROM FOLLOWUPACTIVITY f WHERE f.FOLLOWUPACTIVITYID = CAST(@pParentID AS int)
          UNION ALL
          SELECT e.EVENTID, 1 FROM EVENT e WHERE e.EVENTID = CAST(@pParentID AS int)) n
    UNION
    SELECT r.PID, r.PISEVENT, a.LVL + 1
    FROM ANCESTRY a
    JOIN (SELECT PARENTFOLLOWUPACTIVITYID AS PID, 0 AS PISEVENT, CHILDFOLLOWUPACTIVITYID AS CID FROM FOLLOWUPRELATIONSHIP
          UNION ALL
          SELECT EVENTID, 1, FOLLOWUPACTIVITYID FROM EVENTRELATIONSHIP) r ON r.CID = a.ID AND a.ISEVENT = 0
)
SELECT a.ID AS ParentID, COALESCE(e.TYPE, f.TYPE) AS TypeID, a.ISEVENT AS IsEvent, a.LVL AS AncestorLevel,
       COALESCE(e.VENDORID, f.VENDORID) AS VendorID
FROM ANCESTRY a
LEFT JOIN EVENT e ON a.ISEVENT = 1 AND e.EVENTID = a.ID
LEFT JOIN FOLLOWUPACTIVITY f ON a.ISEVENT = 0 AND f.FOLLOWUPACTIVITYID = a.ID
WHERE COALESCE(e.VENDORID, f.VENDORID) = @pVendorID
  AND (@pAncestors IS NULL OR instr(',' || replace(@pAncestors, ' ', '') || ',', ',' || COALESCE(e.TYPE, f.TYPE) || ',') > 0)
  AND (@pWithViolations IS NULL OR @pWithViolations = 0 OR EXISTS (
        SELECT 1
        FROM (SELECT EVENTID AS PID, 1 AS PISEVENT, FOLLOWUPACTIVITYID AS CID FROM EVENTRELATIONSHIP
              UNION ALL
              SELECT PARENTFOLLOWUPACTIVITYID, 0, CHILDFOLLOWUPACTIVITYID FROM FOLLOWUPRELATIONSHIP) r
        JOIN FOLLOWUPACTIVITY m ON m.FOLLOWUPACTIVITYID = r.CID AND m.TYPE = 13
        JOIN VIOLATION v ON v.VIOLATIONID = m.FOLLOWUPACTIVITYID
        WHERE r.PID = a.ID AND r.PISEVENT = a.ISEVENT))
ORDER BY a.LVL;
