-- uspGoalContactItemsSave: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Saves a goal contact (055 ParticipantManager.SaveGoal; F1 folder's Nutrition Education tab > Goal, 062 frmGoal):
-- @pContactXml is the XML of a GoalContacts data set (one <GoalContact> element), elements named as the business
-- object's properties. The member's contact of that goal saved before under @pOriginalDate (or at the new date) is
-- replaced. The row and column patterns and declarations change nothing here.
-- Parameters: @pModifyUserID varchar(20), @pOriginalDate datetime, @pContactXml varchar(max), @pContactRowPattern varchar(256), @pContactColumnPattern varchar(1000), @pContactColumnDeclaration varchar(1000)
SET NOCOUNT ON;
SELECT SUBSTRING(p.String, CHARINDEX('<StateWicId>', p.String) + 12, CHARINDEX('</StateWicId>', p.String) - CHARINDEX('<StateWicId>', p.String) - 12) AS STATEWICID,
       CAST(REPLACE(LEFT(SUBSTRING(p.String, CHARINDEX('<ContactDate>', p.String) + 13, 19), 19), 'T', ' ') AS datetime) AS CONTACTDATE,
       SUBSTRING(p.String, CHARINDEX('<GoalCode>', p.String) + 10, CHARINDEX('</GoalCode>', p.String) - CHARINDEX('<GoalCode>', p.String) - 10) AS GOAL,
       CASE WHEN CHARINDEX('<CertStartDate>', p.String) > 0 THEN CAST(REPLACE(SUBSTRING(p.String, CHARINDEX('<CertStartDate>', p.String) + 15, 19), 'T', ' ') AS datetime) END AS CERTSTARTDATE,
       CASE WHEN CHARINDEX('<WicStatus>', p.String) > 0 THEN SUBSTRING(p.String, CHARINDEX('<WicStatus>', p.String) + 11, CHARINDEX('</WicStatus>', p.String) - CHARINDEX('<WicStatus>', p.String) - 11) END AS WICSTATUS,
       CASE WHEN CHARINDEX('<GoalResultCode>', p.String) > 0 THEN SUBSTRING(p.String, CHARINDEX('<GoalResultCode>', p.String) + 16, CHARINDEX('</GoalResultCode>', p.String) - CHARINDEX('<GoalResultCode>', p.String) - 16) END AS GOALRESULT
INTO #goal
FROM dbo.SplitText(@pContactXml, '</GoalContact>') p WHERE CHARINDEX('<GoalContact>', p.String) > 0;
DELETE FROM GOALCONTACT
WHERE EXISTS (SELECT 1 FROM #goal g WHERE g.STATEWICID = GOALCONTACT.STATEWICID AND g.GOAL = GOALCONTACT.GOAL
              AND (GOALCONTACT.CONTACTDATE = g.CONTACTDATE OR GOALCONTACT.CONTACTDATE = @pOriginalDate));
INSERT INTO GOALCONTACT (STATEWICID, CONTACTDATE, GOAL, CERTSTARTDATE, WICSTATUS, GOALRESULT, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM)
SELECT STATEWICID, CONTACTDATE, GOAL, CERTSTARTDATE, WICSTATUS, GOALRESULT, @pModifyUserID, GETDATE(), @pModifyUserID, GETDATE() FROM #goal;
DROP TABLE #goal;
