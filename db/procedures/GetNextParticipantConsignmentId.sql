-- GetNextParticipantConsignmentId: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Hands out the next key of the participant tables whose ValueGenerators name it (BFCOUNSELORCONTACT and
-- BFCOUNSELOR of 042 Mapping/Common.vb; ALERT, CERTCONTACT, HEALTHNOTE, HOUSEHOLDCHANGE, IMMUNIZATIONDOSE,
-- INCOMEITEM, POSTPARTUM, PREGNANCY of 055 Mapping; NonWicNote of 012), from one sequence: the next number of
-- KeyCode 'PARTICIPANTCONSIGNMENT' in SEQNUMBERS (the key table of GetNextValue; a new KeyCode starts at 1).
-- The ValueGenerator calls it on insert, through the batch SqlBuilder writes:
--     Exec dbo.GetNextParticipantConsignmentId '<machine id>', @CertificationId output
-- MachineId is taken and not stored (one key table serves every machine).
-- Parameters: @MachineId varchar(100), @key int OUTPUT
SET NOCOUNT ON;
BEGIN TRAN;
INSERT OR IGNORE INTO SEQNUMBERS (KEYCODE, LASTNUMBERUSED) VALUES ('PARTICIPANTCONSIGNMENT', 0);
UPDATE SEQNUMBERS SET LASTNUMBERUSED = LASTNUMBERUSED + 1 WHERE KEYCODE = 'PARTICIPANTCONSIGNMENT';
SET @key = (SELECT LASTNUMBERUSED FROM SEQNUMBERS WHERE KEYCODE = 'PARTICIPANTCONSIGNMENT');
COMMIT TRAN;
