-- uspUpdateStepInCertHistory: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Marks one guided-script step of a certification (@certification_type 'C', by CertificationID) or of a
-- mid-certification assessment ('M', by MidCertificationID) done or not (055 ParticipantManager.UpdateCertStepInCertHistory,
-- from 062 CertHistoryManager.UpdateCertHistory as the guided scripts' steps are done): @step_acknowledged 'Y' or 'N'.
-- @timestamp and @machine_id change nothing stored.
-- Parameters: @cert_id int, @cert_step_id varchar(10), @certification_type char(1), @step_acknowledged char(1), @modify_user_id varchar(20), @timestamp varchar(50), @machine_id varchar(1000)
SET NOCOUNT ON;
UPDATE CertHistory SET StepAcknowledged = @step_acknowledged, ModifyUserID = @modify_user_id, ModifyDTTM = GETDATE()
WHERE CertStepID = @cert_step_id
  AND ((@certification_type = 'C' AND CertificationID = @cert_id) OR (@certification_type = 'M' AND MidCertificationID = @cert_id));
