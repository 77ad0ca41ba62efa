-- uspCreateAndReturnDateRange: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The days of the clinic detail calendar (043 ClinicDetail.GetCalendarClinicDetail): each date from the start date to
-- the end date, one row each (CalendarDate).
-- Parameters: @AGENCYID varchar(3), @SERVICESITEID varchar(5000), @STARTDATE varchar(20), @ENDDATE varchar(20)
SET NOCOUNT ON;
WITH RECURSIVE days(CalendarDate) AS (
    SELECT CONVERT(datetime, @STARTDATE)
    UNION ALL
    SELECT DATEADD(day, 1, CalendarDate) FROM days WHERE DATEADD(day, 1, CalendarDate) <= CONVERT(datetime, @ENDDATE)
)
SELECT CalendarDate FROM days;
