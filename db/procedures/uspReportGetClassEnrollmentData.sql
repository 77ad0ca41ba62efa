-- uspReportGetClassEnrollmentData: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The Group Class Roster report (043 CalendarManager.GetClassEnrollmentReportData, from 005 frmGenerateClassRoster):
-- the participants enrolled (CLASSENROLLMENT) in the classes @pClassScheduleIds names (comma-separated ids; NULL takes
-- every class), with the class (CLASSSCHEDULE, its topic, resource and language), the grantee, agency and clinic, and
-- the member's name, status and household telephones, in the columns of ClassEnrollmentReportListItem; @pReportSelectColumns
-- (those columns as the caller lists them) is not read.
-- Parameters: @pClassScheduleIds varchar(8000), @pReportSelectColumns varchar(8000)
SET NOCOUNT ON;
SELECT CAST(gc.GRANTEEID AS varchar(11)) AS GranteeId, g.NAME AS GranteeName, cs.AGENCYID AS AgencyId, a.NAME AS AgencyName,
       cs.SERVICESITEID AS ServiceSiteId, s.SERVICESITENAME AS ServiceSiteName,
       cs.CLASSSCHEDULEID AS ClassScheduleId, cs.CLASSDATE AS ClassDate, cs.CLASSTIME AS ClassTime,
       cs.DURATION AS ClassDuration, ar.NAME AS ClassResource, ct.TOPIC AS ClassTopic, l.DESCRIPTION AS ClassLanguage,
       e.HOUSEHOLDID AS HouseHoldId, e.STATEWICID AS StateWicId, m.LASTNAME AS LastName, m.FIRSTNAME AS FirstName,
       m.MIDDLEINITIAL AS MiddleName, m.WICSTATUS AS WicStatus, h.TELEPHONE1 AS Telephone1, h.TELEPHONE2 AS Telephone2,
       datetime(cs.CLASSDATE, '+' || CAST(substr(cs.CLASSTIME, 1, 2) AS INTEGER) || ' hours',
                '+' || CAST(substr(cs.CLASSTIME, 3, 2) AS INTEGER) || ' minutes') AS ClassStart,
       datetime(cs.CLASSDATE, '+' || CAST(substr(cs.CLASSTIME, 1, 2) AS INTEGER) || ' hours',
                '+' || (CAST(substr(cs.CLASSTIME, 3, 2) AS INTEGER) + IFNULL(cs.DURATION, 0)) || ' minutes') AS ClassEnd
FROM CLASSENROLLMENT e
JOIN CLASSSCHEDULE cs ON cs.CLASSSCHEDULEID = e.CLASSSCHEDULEID
LEFT JOIN MEMBER m ON m.STATEWICID = e.STATEWICID
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = e.HOUSEHOLDID
LEFT JOIN AGENCY a ON a.AGENCYID = cs.AGENCYID
LEFT JOIN SERVICESITE s ON s.AGENCYID = cs.AGENCYID AND s.SERVICESITEID = cs.SERVICESITEID
LEFT JOIN GRANTEECLINIC gc ON gc.AGENCYID = cs.AGENCYID
LEFT JOIN GRANTEE g ON g.GRANTEEID = gc.GRANTEEID
LEFT JOIN CLASSTYPE ct ON ct.CLASSTYPEID = cs.CLASSTYPEID
LEFT JOIN APPOINTMENTRESOURCE ar ON ar.APPOINTMENTRESOURCEID = cs.APPOINTMENTRESOURCEID
LEFT JOIN REFERENCEDICTIONARY l ON l.CATEGORY = 'LANGUAGE' AND l.EXTERNALID = cs.LANGUAGE
WHERE @pClassScheduleIds IS NULL OR ',' || @pClassScheduleIds || ',' LIKE '%,' || cs.CLASSSCHEDULEID || ',%'
ORDER BY cs.CLASSDATE, cs.CLASSTIME, cs.CLASSSCHEDULEID, m.LASTNAME, m.FIRSTNAME;
