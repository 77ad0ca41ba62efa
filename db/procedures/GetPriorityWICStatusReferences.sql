-- GetPriorityWICStatusReferences: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The criteria grid of 066 frmUpdateWaitingListProfile (055 ParticipantManager.GetPriorityWICStatusReferences): a row
-- for each priority a WIC status can have (PRIORITYPERWICSTATUS) in each of its age categories (AGECATEGORY), with the
-- criterion the profile @WLEligibilityProfileID holds for it (WLELIGIBILITYCRITERIA; Active when there is one), its
-- dates falling back to the profile's (a new profile, ID 0: today and a year on, as the form starts it). The second
-- table gives MaxPriority, the largest priority number, the form's highest choice of lowest unserved priority.
-- Parameters: @WLEligibilityProfileID int
SET NOCOUNT ON;
SELECT a.DESCRIPTION AS AgeCategory, CAST(pw.PRIORITY AS int) AS Priority,
       COALESCE(c.EFFECTIVEDATE, p.EFFECTIVEDATE, DATEADD(day, DATEDIFF(day, 0, GETDATE()), 0)) AS EffectiveDate,
       COALESCE(c.EXPIRATIONDATE, p.EXPIRATIONDATE, DATEADD(year, 1, DATEADD(day, DATEDIFF(day, 0, GETDATE()), 0))) AS ExpirationDate,
       CAST(CASE WHEN c.WLEligibilityCriteriaID IS NULL THEN 0 ELSE 1 END AS bit) AS Active,
       a.AGECATEGORYID, pw.WICSTATUS, c.WLEligibilityCriteriaID
FROM PRIORITYPERWICSTATUS pw
JOIN AGECATEGORY a ON a.WICSTATUS = pw.WICSTATUS
LEFT JOIN WLELIGIBILITYPROFILE p ON p.WLEligibilityProfileID = @WLEligibilityProfileID
LEFT JOIN WLELIGIBILITYCRITERIA c ON c.WLEligibilityProfileID = @WLEligibilityProfileID AND c.WICSTATUS = pw.WICSTATUS
     AND c.AGECATEGORYID = a.AGECATEGORYID AND c.PRIORITY = CAST(pw.PRIORITY AS int)
ORDER BY CAST(pw.PRIORITY AS int), pw.WICSTATUS, a.SORTVALUE;
SELECT MAX(CAST(PRIORITY AS int)) AS MaxPriority FROM PRIORITYPERWICSTATUS;
