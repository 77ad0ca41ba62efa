-- uspUpdateMidCertificationAssessment: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Changes one mid-certification assessment (MIDCERTIFICATION) by @update_mode (046 Enums.MidCertificationUpdateMode;
-- 055 ParticipantManager.UpdateMidCertificationAssessment):
--   S  started (045 frmMidCertificationAssessmentGuidedScript, as it opens): StartUserID @user_id, StartDate now;
--   C  completed (the guided script's finish): CompletedUserID @user_id, CompletedDate now;
--   R  removed while incomplete (011 Remove Mid-certification Assessment): not started or completed again, and its
--      guided-script steps (CertHistory rows of the assessment) unacknowledged; what was collected stays;
--   D  deleted, never started (ParticipantManager.DeleteMidCertificationAssessmentRecord): the row and its steps.
-- Each change but D records @user_id and now as the modifier. @timestamp, @agency_id, @service_site_id change nothing.
-- Parameters: @mid_certification_id int, @update_mode char(1), @user_id varchar(20), @timestamp varchar(50), @agency_id varchar(3), @service_site_id varchar(3)
SET NOCOUNT ON;
UPDATE MIDCERTIFICATION SET StartUserID = @user_id, StartDate = GETDATE(), ModifyUserID = @user_id, ModifyDTTM = GETDATE()
WHERE MidCertificationID = @mid_certification_id AND @update_mode = 'S';
UPDATE MIDCERTIFICATION SET CompletedUserID = @user_id, CompletedDate = GETDATE(), ModifyUserID = @user_id, ModifyDTTM = GETDATE()
WHERE MidCertificationID = @mid_certification_id AND @update_mode = 'C';
UPDATE MIDCERTIFICATION SET StartUserID = NULL, StartDate = NULL, CompletedUserID = NULL, CompletedDate = NULL, ModifyUserID = @user_id, ModifyDTTM = GETDATE()
WHERE MidCertificationID = @mid_certification_id AND @update_mode = 'R';
UPDATE CertHistory SET StepAcknowledged = 'N', ModifyUserID = @user_id, ModifyDTTM = GETDATE()
WHERE MidCertificationID = @mid_certification_id AND @update_mode = 'R';
DELETE FROM CertHistory WHERE MidCertificationID = @mid_certification_id AND @update_mode = 'D';
DELETE FROM MIDCERTIFICATION WHERE MidCertificationID = @mid_certification_id AND @update_mode = 'D';
