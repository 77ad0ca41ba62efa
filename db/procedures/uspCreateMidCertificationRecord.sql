-- uspCreateMidCertificationRecord: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Schedules a mid-certification assessment for a certification that was just completed (055
-- ParticipantManager.CreateMidCertificationRecord, from 045 frmCertifyApplicant OK when the state rule CreateMCAs is
-- on and the certification runs longer than six months, through ParticipantServicesAgent.CreateMidCertificationRecord):
-- one MIDCERTIFICATION row, @next_mid_certification_id, due @mca_due_in_months months after the certification took
-- effect (its CERTEFFECTIVEDATE, else its start date), an infant's after her date of birth unless @infant_30_days (an
-- infant recertified in the 30 days before the first birthday), not started; and its guided-script step records, one CertHistory
-- row per certification step (Enums.CertStepType "1" Demographics .. "15" Issue Checks, the count the caller drew ids
-- for), ids from @next_cert_history_id on, kept under the assessment (MidCertificationID; CertificationID empty, so
-- they are not read as the certification's own steps), none acknowledged yet ('N'; the guided script acknowledges a step with 'Y'). @timestamp, @machine_id, @agency_id,
-- @service_site_id change nothing stored here.
-- Parameters: @cert_id int, @mca_due_in_months int, @machine_id varchar(100), @user_id varchar(20), @timestamp varchar(50), @next_mid_certification_id int, @next_cert_history_id int, @agency_id varchar(3), @service_site_id varchar(3), @infant_30_days bit
SET NOCOUNT ON;
INSERT INTO MIDCERTIFICATION (MidCertificationID, CertificationID, DueDate, CreateUserID, CreateDTTM, ModifyUserID, ModifyDTTM)
SELECT @next_mid_certification_id, c.CERTIFICATIONID,
       DATEADD(month, @mca_due_in_months, CASE WHEN c.CERTWICSTATUS = 'I' AND ISNULL(@infant_30_days, 0) = 0 THEN m.DATEOFBIRTH
                                               ELSE IFNULL(c.CERTEFFECTIVEDATE, c.CERTSTARTDATE) END),
       @user_id, GETDATE(), @user_id, GETDATE()
FROM CERTCONTACT c LEFT JOIN MEMBER m ON m.STATEWICID = c.STATEWICID
WHERE c.CERTIFICATIONID = @cert_id;
INSERT INTO CertHistory (CertHistoryID, CertificationID, MidCertificationID, CertStepID, StepAcknowledged, CreateUserId, CreateDTTM, ModifyUserID, ModifyDTTM) VALUES (@next_cert_history_id + 0, NULL, @next_mid_certification_id, '1', 'N', @user_id, GETDATE(), @user_id, GETDATE());
INSERT INTO CertHistory (CertHistoryID, CertificationID, MidCertificationID, CertStepID, StepAcknowledged, CreateUserId, CreateDTTM, ModifyUserID, ModifyDTTM) VALUES (@next_cert_history_id + 1, NULL, @next_mid_certification_id, '2', 'N', @user_id, GETDATE(), @user_id, GETDATE());
INSERT INTO CertHistory (CertHistoryID, CertificationID, MidCertificationID, CertStepID, StepAcknowledged, CreateUserId, CreateDTTM, ModifyUserID, ModifyDTTM) VALUES (@next_cert_history_id + 2, NULL, @next_mid_certification_id, '3', 'N', @user_id, GETDATE(), @user_id, GETDATE());
INSERT INTO CertHistory (CertHistoryID, CertificationID, MidCertificationID, CertStepID, StepAcknowledged, CreateUserId, CreateDTTM, ModifyUserID, ModifyDTTM) VALUES (@next_cert_history_id + 3, NULL, @next_mid_certification_id, '4', 'N', @user_id, GETDATE(), @user_id, GETDATE());
INSERT INTO CertHistory (CertHistoryID, CertificationID, MidCertificationID, CertStepID, StepAcknowledged, CreateUserId, CreateDTTM, ModifyUserID, ModifyDTTM) VALUES (@next_cert_history_id + 4, NULL, @next_mid_certification_id, '5', 'N', @user_id, GETDATE(), @user_id, GETDATE());
INSERT INTO CertHistory (CertHistoryID, CertificationID, MidCertificationID, CertStepID, StepAcknowledged, CreateUserId, CreateDTTM, ModifyUserID, ModifyDTTM) VALUES (@next_cert_history_id + 5, NULL, @next_mid_certification_id, '6', 'N', @user_id, GETDATE(), @user_id, GETDATE());
INSERT INTO CertHistory (CertHistoryID, CertificationID, MidCertificationID, CertStepID, StepAcknowledged, CreateUserId, CreateDTTM, ModifyUserID, ModifyDTTM) VALUES (@next_cert_history_id + 6, NULL, @next_mid_certification_id, '7', 'N', @user_id, GETDATE(), @user_id, GETDATE());
INSERT INTO CertHistory (CertHistoryID, CertificationID, MidCertificationID, CertStepID, StepAcknowledged, CreateUserId, CreateDTTM, ModifyUserID, ModifyDTTM) VALUES (@next_cert_history_id + 7, NULL, @next_mid_certification_id, '8', 'N', @user_id, GETDATE(), @user_id, GETDATE());
INSERT INTO CertHistory (CertHistoryID, CertificationID, MidCertificationID, CertStepID, StepAcknowledged, CreateUserId, CreateDTTM, ModifyUserID, ModifyDTTM) VALUES (@next_cert_history_id + 8, NULL, @next_mid_certification_id, '9', 'N', @user_id, GETDATE(), @user_id, GETDATE());
INSERT INTO CertHistory (CertHistoryID, CertificationID, MidCertificationID, CertStepID, StepAcknowledged, CreateUserId, CreateDTTM, ModifyUserID, ModifyDTTM) VALUES (@next_cert_history_id + 9, NULL, @next_mid_certification_id, '10', 'N', @user_id, GETDATE(), @user_id, GETDATE());
INSERT INTO CertHistory (CertHistoryID, CertificationID, MidCertificationID, CertStepID, StepAcknowledged, CreateUserId, CreateDTTM, ModifyUserID, ModifyDTTM) VALUES (@next_cert_history_id + 10, NULL, @next_mid_certification_id, '11', 'N', @user_id, GETDATE(), @user_id, GETDATE());
INSERT INTO CertHistory (CertHistoryID, CertificationID, MidCertificationID, CertStepID, StepAcknowledged, CreateUserId, CreateDTTM, ModifyUserID, ModifyDTTM) VALUES (@next_cert_history_id + 11, NULL, @next_mid_certification_id, '12', 'N', @user_id, GETDATE(), @user_id, GETDATE());
INSERT INTO CertHistory (CertHistoryID, CertificationID, MidCertificationID, CertStepID, StepAcknowledged, CreateUserId, CreateDTTM, ModifyUserID, ModifyDTTM) VALUES (@next_cert_history_id + 12, NULL, @next_mid_certification_id, '13', 'N', @user_id, GETDATE(), @user_id, GETDATE());
INSERT INTO CertHistory (CertHistoryID, CertificationID, MidCertificationID, CertStepID, StepAcknowledged, CreateUserId, CreateDTTM, ModifyUserID, ModifyDTTM) VALUES (@next_cert_history_id + 13, NULL, @next_mid_certification_id, '14', 'N', @user_id, GETDATE(), @user_id, GETDATE());
INSERT INTO CertHistory (CertHistoryID, CertificationID, MidCertificationID, CertStepID, StepAcknowledged, CreateUserId, CreateDTTM, ModifyUserID, ModifyDTTM) VALUES (@next_cert_history_id + 14, NULL, @next_mid_certification_id, '15', 'N', @user_id, GETDATE(), @user_id, GETDATE());
