-- uspReportMIMETO002: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file. The
-- checkout history (065 frmGenerateReports, the Overall Metrics grid's Print Checkout History Detail): the checkouts
-- begun between two dates, of a machine, a clinic (service site), one checkout and one synchronization (O check-out,
-- I check-in) where given; five results in the order of dsReportMIMETO002's table mappings: the clinics checked out
-- with the changes by table, the synchronizations, the conflicts, the changes by table, the unique-key conflicts.
-- Parameters: @pBeginDate datetime, @pEndDate datetime, @pMachineName varchar(50), @pClinicID varchar(3), @pCheckoutID int, @pDataSyncType varchar(1)
SET NOCOUNT ON;
SELECT c.ID INTO #checkouts FROM Checkout c
WHERE (@pBeginDate IS NULL OR c.CheckOutStart >= @pBeginDate) AND (@pEndDate IS NULL OR c.CheckOutStart <= @pEndDate)
  AND (@pMachineName IS NULL OR c.MachineName = @pMachineName)
  AND (@pCheckoutID IS NULL OR c.ID = @pCheckoutID)
  AND (@pClinicID IS NULL OR EXISTS (SELECT 1 FROM CheckoutClinic k INNER JOIN MIMETO_Clinics m ON m.MimetoClinicId = k.ClinicID
                                     WHERE k.CheckOutID = c.ID AND m.ServiceSiteID = @pClinicID));
SELECT k.ID, k.CheckOutID, k.ClinicID, a.NAME AS Name, s.SERVICESITENAME AS ServiceSiteName, m.AgencyID, m.ServiceSiteID,
       t.TableName, t.TotalChanges, t.ChangesApplied, t.ChangesFailed, t.Deletes, t.Inserts, t.Updates,
       t.CreatedByAppUserID, t.RejectedChanges, t.DataSyncType
FROM CheckoutClinic k
INNER JOIN #checkouts sel ON sel.ID = k.CheckOutID
INNER JOIN MIMETO_Clinics m ON m.MimetoClinicId = k.ClinicID
INNER JOIN AGENCY a ON a.AGENCYID = m.AgencyID
INNER JOIN SERVICESITE s ON s.AGENCYID = m.AgencyID AND s.SERVICESITEID = m.ServiceSiteID
LEFT JOIN SynchronizationStatistics t ON t.CheckOutID = k.CheckOutID AND (@pDataSyncType IS NULL OR t.DataSyncType = @pDataSyncType)
ORDER BY k.CheckOutID, s.SERVICESITENAME, t.DataSyncType DESC, t.TableName;
SELECT v.* FROM V_MIMETO_SYNCMETRICS v INNER JOIN #checkouts sel ON sel.ID = v.ID
WHERE @pDataSyncType IS NULL OR v.DataSyncType = @pDataSyncType
ORDER BY v.StartDateTime, v.ID;
SELECT x.* FROM SynchronizationConflicts x INNER JOIN #checkouts sel ON sel.ID = x.CheckoutID
WHERE @pDataSyncType IS NULL OR x.DataSyncType = @pDataSyncType
ORDER BY x.CheckoutID, x.ID;
SELECT t.* FROM SynchronizationStatistics t INNER JOIN #checkouts sel ON sel.ID = t.CheckOutID
WHERE @pDataSyncType IS NULL OR t.DataSyncType = @pDataSyncType
ORDER BY t.CheckOutID, t.TableName;
SELECT u.* FROM SynchronizationUniqueConstraintConflicts u INNER JOIN #checkouts sel ON sel.ID = u.CheckoutID
WHERE @pDataSyncType IS NULL OR u.DataSyncType = @pDataSyncType
ORDER BY u.CheckoutID, u.ConflictGroup, u.ID;
DROP TABLE #checkouts;
