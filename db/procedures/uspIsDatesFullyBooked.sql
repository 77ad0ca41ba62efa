-- uspIsDatesFullyBooked: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The days of a clinic that have no time left to book (043 CalendarManager.IsDatesFullyBooked, which the
-- scheduling window, 005 frmAppointmentScheduling ShowAppointmentMasters / ColorBusinessDay, calls for the months
-- it shows and colours each date of the first column of the first result turquoise). One row per date from
-- @StartDate through @EndDate on which the clinic's resources are scheduled (RESOURCESCHEDULE) and the minutes
-- booked there (APPOINTMENT durations plus CLASSSCHEDULE durations) reach the minutes the resources offer (each
-- schedule row's ENDTIME - STARTTIME, HHmm texts, times its AVAILABILITYCOLUMNS, at least 1).
-- Parameters: @AGENCYID varchar(3), @SITEID varchar(3), @StartDate datetime, @EndDate datetime
SET NOCOUNT ON;
SELECT rs.AVAILABILITYDATE AS BookedDate
FROM RESOURCESCHEDULE rs
WHERE rs.AGENCYID = @AGENCYID AND rs.SERVICESITEID = @SITEID
  AND rs.AVAILABILITYDATE >= @StartDate AND rs.AVAILABILITYDATE <= @EndDate
GROUP BY rs.AGENCYID, rs.SERVICESITEID, rs.AVAILABILITYDATE
HAVING SUM(((CAST(rs.ENDTIME AS int) / 100) * 60 + CAST(rs.ENDTIME AS int) % 100
            - (CAST(rs.STARTTIME AS int) / 100) * 60 - CAST(rs.STARTTIME AS int) % 100)
           * COALESCE(NULLIF(rs.AVAILABILITYCOLUMNS, 0), 1))
       <= (SELECT COALESCE(SUM(a.DURATION), 0) FROM APPOINTMENT a
           WHERE a.AGENCYID = rs.AGENCYID AND a.SERVICESITEID = rs.SERVICESITEID AND a.APPOINTMENTDATE = rs.AVAILABILITYDATE)
        + (SELECT COALESCE(SUM(c.DURATION), 0) FROM CLASSSCHEDULE c
           WHERE c.AGENCYID = rs.AGENCYID AND c.SERVICESITEID = rs.SERVICESITEID AND c.CLASSDATE = rs.AVAILABILITYDATE)
ORDER BY rs.AVAILABILITYDATE;
