-- uspGetMotherOfChild: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The State WIC id of a child's mother as the child's record names it (CHILD.MOTHERSTATEWICID), '' where none is
-- named; no row where the member is no child (055 ParticipantManager.GetMotherOfChild, while the system assigns
-- risk factors at certification: 312 is checked against the mother).
-- Parameters: @pStateWicId varchar(8)
SET NOCOUNT ON;
SELECT IFNULL(MOTHERSTATEWICID, '') FROM CHILD WHERE STATEWICID = @pStateWicId;
