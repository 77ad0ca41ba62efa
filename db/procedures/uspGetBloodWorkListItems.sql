-- uspGetBloodWorkListItems: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The blood work results (BLOODWORK) of a participant taken from @pStartDate through the day @pEndDate, oldest
-- first, with the description of the reason it was not taken (REFERENCEDICTIONARY 'BLDWRKEXCP') (055
-- ParticipantManager.GetBloodWorkListItems, for the participant summary). The caller reads every column as a value,
-- so empty results come as 0 and an empty reason as ''.
-- Parameters: @pStartDate datetime, @pEndDate datetime, @pStateWicId varchar(8)
SET NOCOUNT ON;
SELECT b.RESULTDATE AS ResultDate, IFNULL(b.HEMOGLOBIN, 0) AS Hemoglobin, IFNULL(b.HEMATOCRIT, 0) AS Hematocrit,
       IFNULL(b.LEAD, 0) AS Lead, IFNULL(b.EP, 0) AS EP, IFNULL(b.EXCEPTIONREASON, '') AS ExceptionReason,
       IFNULL(d.DESCRIPTION, '') AS EXCEPTIONREASONDESC
FROM BLOODWORK b
LEFT JOIN REFERENCEDICTIONARY d ON d.CATEGORY = 'BLDWRKEXCP' AND d.EXTERNALID = b.EXCEPTIONREASON
WHERE b.STATEWICID = @pStateWicId
  AND b.RESULTDATE >= @pStartDate AND b.RESULTDATE < DATEADD(day, 1, @pEndDate)
ORDER BY b.RESULTDATE;
