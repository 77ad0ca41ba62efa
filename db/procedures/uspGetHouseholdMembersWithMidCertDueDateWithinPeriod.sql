-- uspGetHouseholdMembersWithMidCertDueDateWithinPeriod: a stored procedure that the SQL Server stand-in
-- (stubs/SqlServer) runs from this file.
-- The members of the participant's household whose mid-certification assessment is not done and falls due within the
-- next 30 days (or is past due): their name (Participant) and due date (055 ParticipantManager
-- .GetGetHouseholdMembersWithMidCertDueDateWithinPeriod, read by the folder's alerts when it opens).
-- Parameters: @StateWicId varchar(8)
SET NOCOUNT ON;
SELECT m.FIRSTNAME || ' ' || m.LASTNAME AS Participant, mc.DueDate AS DueDate
FROM MEMBER p
JOIN MEMBER m ON m.HOUSEHOLDID = p.HOUSEHOLDID
JOIN MIDCERTIFICATION mc ON mc.CertificationID = m.CERTIFICATIONID
WHERE p.STATEWICID = @StateWicId AND mc.CompletedDate IS NULL AND DATEDIFF(day, GETDATE(), mc.DueDate) <= 30
ORDER BY mc.DueDate;
