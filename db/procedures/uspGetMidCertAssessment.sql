-- uspGetMidCertAssessment: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- One mid-certification assessment (MIDCERTIFICATION) for 055 ParticipantManager.GetMidCertificationAssessment
-- (GetParticipant / GetParticipantWithAlerts when the folder loads a participant; the mid-certification guided
-- script). With @mid_certification_id, that assessment; else the newest assessment (latest due date, then highest
-- id) of the member's current certification (MEMBER.CERTIFICATIONID of @state_wic_id). No row when there is none
-- (the caller then keeps an empty assessment). WicStatus is the member's WIC status; CompletedUserName the name of
-- the staff member who completed it (USERPROFILE), '' while not completed.
-- Parameters: @state_wic_id varchar(8), @mid_certification_id int
SET NOCOUNT ON;
SELECT mc.MidCertificationID, mc.CertificationID, mc.DueDate, mc.StartUserID, mc.StartDate, mc.CompletedUserID,
       mc.CompletedDate, mc.CreateUserID, mc.CreateDTTM, mc.ModifyUserID, mc.ModifyDTTM, m.WICSTATUS AS WicStatus,
       CASE WHEN u.USERID IS NULL THEN ''
            ELSE RTRIM(IFNULL(u.FIRSTNAME, '')) || ' ' || RTRIM(IFNULL(u.LASTNAME, '')) END AS CompletedUserName
FROM MIDCERTIFICATION mc
LEFT JOIN CERTCONTACT c ON c.CERTIFICATIONID = mc.CertificationID
LEFT JOIN MEMBER m ON m.STATEWICID = c.STATEWICID
LEFT JOIN USERPROFILE u ON u.USERID = mc.CompletedUserID
WHERE (@mid_certification_id IS NOT NULL AND mc.MidCertificationID = @mid_certification_id)
   OR (@mid_certification_id IS NULL AND @state_wic_id IS NOT NULL
       AND mc.CertificationID = (SELECT mm.CERTIFICATIONID FROM MEMBER mm WHERE mm.STATEWICID = @state_wic_id))
ORDER BY mc.DueDate DESC, mc.MidCertificationID DESC
LIMIT 1;
