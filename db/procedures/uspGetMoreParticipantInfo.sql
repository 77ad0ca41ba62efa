-- uspGetMoreParticipantInfo: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The member known by an external system's id (MEMBER.EXTERNALID = @pExternalID): its StateWicID, HouseholdID,
-- AgencyID and ServiceSiteID (055 ParticipantManager.GetMoreParticipantInfo, which reads the first row; 030
-- frmParticipantList.OpenParticipantFolder asks it for a row of an external-system search before it opens the
-- folder). No row when no member carries that id.
-- Parameters: @pExternalID varchar(30)
SET NOCOUNT ON;
SELECT STATEWICID AS StateWicID, HOUSEHOLDID AS HouseholdID, AGENCYID AS AgencyID, SERVICESITEID AS ServiceSiteID
FROM MEMBER
WHERE EXTERNALID = @pExternalID
ORDER BY STATEWICID;
