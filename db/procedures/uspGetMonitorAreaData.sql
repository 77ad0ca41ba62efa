-- uspGetMonitorAreaData: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The monitoring areas (059 MonitorAreaWrapper.GetMonitorAreaData, into dsMonitorArea.MonitorArea, which 066
-- frmMonitoringAreas shows): each area with its violation type (ViewVtId, the one shown and edited; CurrentVtId, the
-- one saved), and Used 'Y' where a monitoring visit has recorded the area (MonitoringArea.DescriptionCode), which the
-- window keeps from being deleted.
SET NOCOUNT ON;
SELECT m.MONITORAREAID AS MonitorAreaID, m.DESCRIPTION AS Description, m.VIOLATIONTYPEID AS ViewVtId,
       m.SORTVALUE AS SortValue, m.ACTIVE AS Active, m.VIOLATIONTYPEID AS CurrentVtId, '' AS Flag,
       CASE WHEN EXISTS (SELECT 1 FROM MONITORINGAREA a WHERE a.DESCRIPTIONCODE = m.MONITORAREAID) THEN 'Y' ELSE 'N' END AS Used
FROM MONITORAREA m
ORDER BY m.SORTVALUE;
