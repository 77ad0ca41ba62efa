-- uspGetPostpartum: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The id of the member's latest postpartum period (POSTPARTUM), none when she has none (055 ParticipantManager
-- GetPostpartum, which a VOC certification of a breastfeeding or postpartum woman reads).
-- Parameters: @pStateWicId varchar(8)
SET NOCOUNT ON;
SELECT TOP 1 POSTPARTUMID FROM POSTPARTUM WHERE STATEWICID = @pStateWicId ORDER BY POSTPARTUMID DESC;
