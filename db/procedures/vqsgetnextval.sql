-- vqsgetnextval: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Hands out the next key of a VQS table (032: VQSINVITATION, VQSSURVEY, VQSSURVEYINVITEE, VQSSURVEYRESPONSE,
-- VQSSURVEYRESPONSEITEM, VQSUNDELIVEREDEMAIL): the next number of the KeyCode the caller names as Sequence, in
-- SEQNUMBERS (the key table of GetNextValue; a new KeyCode starts at 1). The ValueGenerator calls it on insert:
--     Exec dbo.vqsgetnextval 'SurveyId', @SurveyId output
-- Parameters: @Sequence varchar(30), @key int OUTPUT
SET NOCOUNT ON;
BEGIN TRAN;
INSERT OR IGNORE INTO SEQNUMBERS (KEYCODE, LASTNUMBERUSED) VALUES (@Sequence, 0);
UPDATE SEQNUMBERS SET LASTNUMBERUSED = LASTNUMBERUSED + 1 WHERE KEYCODE = @Sequence;
SET @key = (SELECT LASTNUMBERUSED FROM SEQNUMBERS WHERE KEYCODE = @Sequence);
COMMIT TRAN;
