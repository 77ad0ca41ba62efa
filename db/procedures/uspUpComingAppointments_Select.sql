-- uspUpComingAppointments_Select: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The Upcoming Appointments list (043 UpComingAppointments.LoadUpcomingAppointments into dsUpComingApp.UpComingApp, from
-- 005 frmReportDialog of the master calendar): the participants' appointments (APPOINTMENT with a participant) of agency
-- @AgencyId in the clinics listed in @Clinic (",011,012,": the caller puts a comma on each side) from @StartDATE through
-- @EndDATE, with the clinic, the resource, the appointment type's description, the participant's name, disability and
-- high-risk marks and the household's telephone and need of an interpreter; by clinic, date, time and resource. With
-- @ResourceId above 0 only that resource's appointments, with @IsHighRisk only those of high-risk members.
-- Parameters: @AgencyId varchar(6), @StartDATE date, @EndDATE date, @Clinic varchar(200), @ResourceId int, @IsHighRisk bit
SET NOCOUNT ON;
SELECT a.SERVICESITEID AS ServiceSiteID, a.AGENCYID AS AgencyId, CONVERT(varchar(10), a.APPOINTMENTDATE, 101) AS AppointmentDate,
       CAST(a.APPOINTMENTRESOURCEID AS varchar(10)) AS AppointmentResourceID, s.SERVICESITENAME AS ServiceSiteName,
       r.NAME AS ResourceName, a.APPOINTMENTTIME AS Appointmenttime, a.STATEWICID AS StateWicID, m.HOUSEHOLDID AS HouseholdId,
       m.LASTNAME || ', ' || m.FIRSTNAME AS MemberName, m.DISABILITY AS Disability, t.DESCRIPTION AS Description,
       h.TELEPHONE1 AS Telephone1, h.INTERPRETERNEEDED AS InterpreterNeeded, m.HIGHRISK AS HighRisk
FROM APPOINTMENT a
JOIN MEMBER m ON m.STATEWICID = a.STATEWICID
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
LEFT JOIN SERVICESITE s ON s.AGENCYID = a.AGENCYID AND s.SERVICESITEID = a.SERVICESITEID
LEFT JOIN APPOINTMENTRESOURCE r ON r.APPOINTMENTRESOURCEID = a.APPOINTMENTRESOURCEID
LEFT JOIN APPOINTMENTTYPE t ON t.APPOINTMENTTYPEID = a.APPOINTMENTTYPEID
WHERE a.AGENCYID = @AgencyId
  AND @Clinic LIKE '%,' || a.SERVICESITEID || ',%'
  AND date(a.APPOINTMENTDATE) BETWEEN date(@StartDATE) AND date(@EndDATE)
  AND (@ResourceId <= 0 OR a.APPOINTMENTRESOURCEID = @ResourceId)
  AND (@IsHighRisk = 0 OR m.HIGHRISK = 'Y')
ORDER BY a.SERVICESITEID, a.APPOINTMENTDATE, a.APPOINTMENTTIME, r.NAME;
