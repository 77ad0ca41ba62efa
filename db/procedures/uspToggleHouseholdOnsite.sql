-- uspToggleHouseholdOnsite: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Marks one member on site, or clears the mark (055 ParticipantManager.ToggleOnSite, called for each member of the
-- household by 062 frmParticipantOnSite and for each group member by 030 frmOnSiteGroup). @OnPremisesDate is when
-- the member arrived; the callers clear the mark with the smallest date, which AddParameter does not send, so it
-- arrives empty. The third argument, named @HouseholdId, is what the callers pass there: the staff member's
-- location as "agency-clinic" (e.g. '010-011'); it is kept as the member's ONSITECLNID, by which the on-site
-- search, the on-site list and ClearOnSiteList pick the clinic's members.
-- Parameters: @StateWicId varchar(8), @OnPremisesDate datetime, @HouseholdId varchar(9)
SET NOCOUNT ON;
UPDATE MEMBER
SET ONPREMISESDTTM = @OnPremisesDate,
    ONSITECLNID = CASE WHEN @OnPremisesDate IS NULL THEN NULL ELSE @HouseholdId END
WHERE STATEWICID = @StateWicId;
