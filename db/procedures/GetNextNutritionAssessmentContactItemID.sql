-- GetNextNutritionAssessmentContactItemID: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs
-- from this file. Reserves the next key of NutritionAssessmentContactItem (055
-- NutritionAssessmentManager.GetNextValue, which calls it with the named parameters below): the next number of
-- KeyCode 'NutritionAssessmentContactItem' in SEQNUMBERS (the key table of GetNextValue; a new KeyCode starts at 1).
-- MachineID is taken and not stored (one key table serves every machine), nor is ModifyUserID (SEQNUMBERS has no
-- audit columns).
-- Parameters: @MachineID varchar(100), @ModifyUserID varchar(20), @NutritionAssessmentContactItemID int OUTPUT
SET NOCOUNT ON;
BEGIN TRAN;
INSERT OR IGNORE INTO SEQNUMBERS (KEYCODE, LASTNUMBERUSED) VALUES ('NutritionAssessmentContactItem', 0);
UPDATE SEQNUMBERS SET LASTNUMBERUSED = LASTNUMBERUSED + 1 WHERE KEYCODE = 'NutritionAssessmentContactItem';
SET @NutritionAssessmentContactItemID = (SELECT LASTNUMBERUSED FROM SEQNUMBERS WHERE KEYCODE = 'NutritionAssessmentContactItem');
COMMIT TRAN;
