-- uspDeleteIncompleteCert: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Removes what an incomplete (not yet valid) certification left behind, one step per @pCode (055
-- ParticipantManager.DeleteIncompleteCert, from 011 frmParticipantFolder "Remove Incomplete Certification" and 045
-- frmCertificationStep through ParticipantServicesAgent.DeleteIncompleteCert). The manager runs the steps in one
-- transaction, then points the member back at its latest other certification (or none), clears its pending
-- certification and deletes the CERTCONTACT row itself.
--   1  the certification's own rows: its risk factors (RISKFACTOR), the staff e-signature of it (CERTSTAFFESIGN),
--      its guided-script step rows (CertHistory); an initial contact linked to it is unlinked. Returns how many certifications the member has, this one
--      included (the manager runs steps 5 and 7 only when there are others).
--   2  / 3  the household-level step, chosen by whether a pregnant woman or infant of the household has Medicaid
--      today (adjunctive income eligibility): nothing is stored per certification for it here, so neither removes
--      anything.
--   4  the pregnancy recorded for this certification (PREGNANCY), when no other certification of the member uses it.
--   5  (other certifications remain) nothing more: the member's earlier pregnancies stay.
--   6  the postpartum record of this certification (POSTPARTUM) and its infants (POSTPARTUMINFANT).
--   7  (other certifications remain) nothing more.
-- Parameters: @pStateWicId varchar(8), @pCertificationId decimal, @pPregnancyId decimal, @pPostPartumId decimal, @pCertStartDate datetime, @pCode int
SET NOCOUNT ON;
DELETE FROM RISKFACTOR WHERE @pCode = 1 AND CERTIFICATIONID = @pCertificationId;
DELETE FROM CERTSTAFFESIGN WHERE @pCode = 1 AND CERTIFICATIONID = @pCertificationId;
DELETE FROM CertHistory WHERE @pCode = 1 AND CertificationID = @pCertificationId;
UPDATE INITIALCONTACT SET CERTIFICATIONID = NULL WHERE @pCode = 1 AND CERTIFICATIONID = @pCertificationId;
DELETE FROM PREGNANCY WHERE @pCode = 4 AND PREGNANCYID = @pPregnancyId AND @pPregnancyId > 0;
DELETE FROM POSTPARTUMINFANT WHERE @pCode = 6 AND POSTPARTUMID = @pPostPartumId AND @pPostPartumId > 0;
DELETE FROM POSTPARTUM WHERE @pCode = 6 AND POSTPARTUMID = @pPostPartumId AND @pPostPartumId > 0;
SELECT CASE WHEN @pCode = 1 THEN (SELECT COUNT(*) FROM CERTCONTACT WHERE STATEWICID = @pStateWicId) ELSE 0 END;
