-- uspTransferParticipant: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Moves a participant to another agency and clinic (055 ParticipantManager.XferParticipant, which 062
-- frmSelectOtherMember calls to bring another household member to the clinic staff work at, and 062 ctlDemographics
-- when the clinic assigned changes; the caller has already saved the TRANSFERHISTORY row, in the same transaction):
-- the member's AGENCYID and SERVICESITEID become the target ones, stamped with the user and time.
-- Parameters: @pStateWicId varchar(8), @pToAgencyId varchar(3), @pToClinicId varchar(3), @pUserId varchar(20)
SET NOCOUNT ON;
UPDATE MEMBER
SET AGENCYID = @pToAgencyId, SERVICESITEID = @pToClinicId, MODIFYUSERID = @pUserId, MODIFYDTTM = GETDATE()
WHERE STATEWICID = @pStateWicId;
