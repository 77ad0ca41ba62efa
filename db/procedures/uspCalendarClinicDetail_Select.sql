-- uspCalendarClinicDetail_Select: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The clinic detail calendar (043 ClinicDetail.GetCalendarClinicDetail, 018 frmPrintClinicCalendar): each resource's
-- hours on each day of the dates given, in the clinics given (a comma-separated list of clinic ids), with the
-- resource's and the clinic's names.
-- Parameters: @AGENCYID varchar(3), @SERVICESITEID varchar(5000), @STARTDATE varchar(20), @ENDDATE varchar(20)
SET NOCOUNT ON;
SELECT rs.AGENCYID AS AGENCYID, rs.SERVICESITEID AS SERVICESITEID, rs.AVAILABILITYDATE AS BUSINESSDATE,
       rs.STARTTIME AS STARTTIME, rs.ENDTIME AS ENDTIME, r.NAME AS NAME, s.SERVICESITENAME AS SERVICESITENAME
FROM RESOURCESCHEDULE rs
JOIN APPOINTMENTRESOURCE r ON r.APPOINTMENTRESOURCEID = rs.APPOINTMENTRESOURCEID
JOIN SERVICESITE s ON s.AGENCYID = rs.AGENCYID AND s.SERVICESITEID = rs.SERVICESITEID
WHERE rs.AGENCYID = @AGENCYID AND ',' + @SERVICESITEID + ',' LIKE '%,' + rs.SERVICESITEID + ',%'
  AND rs.AVAILABILITYDATE >= CONVERT(datetime, @STARTDATE) AND rs.AVAILABILITYDATE <= CONVERT(datetime, @ENDDATE)
ORDER BY rs.SERVICESITEID, rs.AVAILABILITYDATE, rs.STARTTIME, r.NAME;
