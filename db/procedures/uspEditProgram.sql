-- uspEditProgram: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Takes a referral program off the level it had (@pProgramLevel 'S', 'A' or 'C'; @pProgramId its id at that level),
-- when 007 frmProgram (WicSystemAdmin > Programs > Edit) saves it at another level: 055 ParticipantManager.EditProgram
-- calls it, then SaveProgram adds the program at its new level. As DeleteProgram does, the program goes with its
-- locations and organizations and the programs below it: a state program's agency programs and their clinic
-- programs; an agency program's clinic programs (@pAgencyProgramId) where @ClinicPrograms says it has some.
-- Parameters: @pProgramLevel varchar(80), @pProgramId int, @ClinicPrograms bit, @pAgencyProgramId int
SET NOCOUNT ON;
SELECT AGENCYPROGRAMID INTO #agency FROM AGENCYPROGRAM
WHERE (@pProgramLevel = 'S' AND STATEPROGRAMID = @pProgramId) OR (@pProgramLevel = 'A' AND AGENCYPROGRAMID = @pProgramId);
SELECT CLINICPROGRAMID INTO #clinic FROM CLINICPROGRAM
WHERE (@pProgramLevel = 'C' AND CLINICPROGRAMID = @pProgramId)
   OR (@pProgramLevel = 'S' AND CAST(AGENCYPROGRAMID AS int) IN (SELECT AGENCYPROGRAMID FROM #agency))
   OR (@pProgramLevel = 'A' AND @ClinicPrograms = 1 AND CAST(AGENCYPROGRAMID AS int) = @pAgencyProgramId);
DELETE FROM CLINICPROGRAMLOCATION WHERE CAST(CLINICPROGRAMID AS int) IN (SELECT CLINICPROGRAMID FROM #clinic);
DELETE FROM CLINICPROGRAMORGANIZATION WHERE CAST(CLINICPROGRAMID AS int) IN (SELECT CLINICPROGRAMID FROM #clinic);
DELETE FROM CLINICPROGRAM WHERE CLINICPROGRAMID IN (SELECT CLINICPROGRAMID FROM #clinic);
DELETE FROM AGENCYPROGRAMLOCATION WHERE AGENCYPROGRAMID IN (SELECT AGENCYPROGRAMID FROM #agency);
DELETE FROM AGENCYPROGRAMORGANIZATION WHERE AGENCYPROGRAMID IN (SELECT AGENCYPROGRAMID FROM #agency);
DELETE FROM AGENCYPROGRAM WHERE AGENCYPROGRAMID IN (SELECT AGENCYPROGRAMID FROM #agency);
IF @pProgramLevel = 'S'
BEGIN
    DELETE FROM STATEPROGRAMORGANIZATION WHERE STATEPROGRAMID = @pProgramId;
    DELETE FROM STATEPROGRAM WHERE STATEPROGRAMID = @pProgramId;
END
DROP TABLE #agency;
DROP TABLE #clinic;
