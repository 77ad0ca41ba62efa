-- uspGetCurrentCertHistoryCertIDandType: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from
-- this file. Which guided-script step record (CertHistory) is the member's current one (055
-- ParticipantManager.GetParticipantCertHistoryControl, when the folder loads a participant; the caller then reads
-- that record's steps with GetCertHistoryControl): CertHistoryAccessID, the certification or mid-certification
-- assessment id the steps are kept under, and CertHistoryType, 'C' (Enums.CGSMode.Certification: CertHistory
-- .CertificationID) or 'M' (MidCertificationAssessment: CertHistory.MidCertificationID).
-- A mid-certification assessment of the member's current certification that is started and not completed comes
-- first; else the certification in progress (MEMBER.PENDINGCERTIFICATIONID), else the current one
-- (MEMBER.CERTIFICATIONID); each only when it has step records. No row when none has (the caller keeps an empty
-- control).
-- Parameters: @StateWicId varchar(8)
SET NOCOUNT ON;
SELECT CertHistoryAccessID, CertHistoryType
FROM (
    SELECT mc.MidCertificationID AS CertHistoryAccessID, 'M' AS CertHistoryType, 1 AS Rank
    FROM MEMBER m
    JOIN MIDCERTIFICATION mc ON mc.CertificationID = m.CERTIFICATIONID
    WHERE m.STATEWICID = @StateWicId AND mc.StartDate IS NOT NULL AND mc.CompletedDate IS NULL
      AND EXISTS (SELECT 1 FROM CertHistory h WHERE h.MidCertificationID = mc.MidCertificationID)
    UNION ALL
    SELECT m.PENDINGCERTIFICATIONID, 'C', 2
    FROM MEMBER m
    WHERE m.STATEWICID = @StateWicId AND IFNULL(m.PENDINGCERTIFICATIONID, 0) > 0
      AND EXISTS (SELECT 1 FROM CertHistory h WHERE h.CertificationID = m.PENDINGCERTIFICATIONID)
    UNION ALL
    SELECT m.CERTIFICATIONID, 'C', 3
    FROM MEMBER m
    WHERE m.STATEWICID = @StateWicId AND IFNULL(m.CERTIFICATIONID, 0) > 0
      AND EXISTS (SELECT 1 FROM CertHistory h WHERE h.CertificationID = m.CERTIFICATIONID)
) x
ORDER BY Rank
LIMIT 1;
