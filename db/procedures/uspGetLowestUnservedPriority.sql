-- uspGetLowestUnservedPriority: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- For 062 frmWaitingListManager's view "May be eligible to receive benefits as of <date>" (055
-- ParticipantManager.GetLowestUnservedPriority, ExecuteScalar): the priority next in line to be served as of
-- @pBenefitsEligibleDate, i.e. the best (lowest-numbered) priority among the entries still waiting on the list
-- (no removal reason) that were added by that date, of members still categorically eligible then. The form keeps
-- only the entries of that priority; an empty string (nobody waiting) adds no filter.
-- Parameters: @pBenefitsEligibleDate datetime
SET NOCOUNT ON;
SELECT COALESCE(MIN(wl.PRIORITY), '')
FROM WAITINGLIST wl
JOIN MEMBER m ON m.STATEWICID = wl.STATEWICID
WHERE (wl.REASONREMOVED IS NULL OR wl.REASONREMOVED = '')
  AND wl.ADDEDDATE <= @pBenefitsEligibleDate
  AND (m.CATEGORICALINELIGIBILITYDATE IS NULL OR m.CATEGORICALINELIGIBILITYDATE > @pBenefitsEligibleDate);
