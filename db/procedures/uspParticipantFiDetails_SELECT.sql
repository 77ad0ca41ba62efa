-- uspParticipantFiDetails_SELECT: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- A participant's issued benefit sets: the last day to use, the printed first day to use and how many of the set's
-- food instruments are still valid (not voided, lost or stolen) (055 ParticipantManager.GetAppointmentDetail, for the
-- Participant List's Show Details: the check status of her latest sets).
-- Parameters: @PARTICIPANTWICID varchar(20)
SET NOCOUNT ON;
SELECT s.FOODINSTRUMENTSETID, s.LASTUSEDATE AS LastUseDate, s.PRINTEDFDTU AS PFDTU,
       (SELECT COUNT(*) FROM FOODINSTRUMENT f
        WHERE f.FOODINSTRUMENTSETID = s.FOODINSTRUMENTSETID AND f.VOIDEDDATE IS NULL
          AND f.REPORTEDLOSTDATE IS NULL AND f.REPORTEDSTOLENDATE IS NULL) AS NumberOfValidChecks
FROM FOODINSTRUMENTSET s
WHERE s.STATEWICID = @PARTICIPANTWICID;
