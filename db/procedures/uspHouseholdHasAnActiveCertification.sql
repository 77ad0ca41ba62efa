-- uspHouseholdHasAnActiveCertification: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from
-- this file. How many members of the household (@pHouseholdid) are certified and not terminated (055
-- ParticipantManager.HouseholdHasAnActiveCertification, which 062 frmHHEBTAccount asks before it saves the
-- household's EBT account; above zero: an active certification).
-- Parameters: @pHouseholdid varchar(8)
SET NOCOUNT ON;
SELECT COUNT(*)
FROM MEMBER m
WHERE m.HOUSEHOLDID = @pHouseholdid
  AND m.VALIDCERTIFICATION = 'Y' AND IFNULL(m.TERMINATED, 'N') <> 'Y';
