-- uspParticipantAppointmentDetails_SELECT: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from
-- this file.
-- A participant's next appointment after today, the household's first telephone and whether she has an appointment
-- today (055 ParticipantManager.GetAppointmentDetail, for the Participant List's Show Details before the folder opens).
-- Parameters: @PARTICIPANTWICID varchar(20)
SET NOCOUNT ON;
SELECT (SELECT MIN(a.APPOINTMENTDATE) FROM APPOINTMENT a
        WHERE a.STATEWICID = m.STATEWICID AND DATEDIFF(day, GETDATE(), a.APPOINTMENTDATE) > 0) AS NextAppointmentDate,
       h.TELEPHONE1 AS Telephone1,
       CASE WHEN EXISTS (SELECT 1 FROM APPOINTMENT a
                         WHERE a.STATEWICID = m.STATEWICID AND DATEDIFF(day, GETDATE(), a.APPOINTMENTDATE) = 0)
            THEN 1 ELSE 0 END AS HaveAnAppointmentToday
FROM MEMBER m
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
WHERE m.STATEWICID = @PARTICIPANTWICID;
