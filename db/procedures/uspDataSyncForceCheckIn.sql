-- uspDataSyncForceCheckIn: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Checks a checkout in by force (065 frmRemoteMachineMIMETO): the check-in is done now by the user, and the remote
-- machine is marked as forced checked in (its data is no longer taken back).
-- Parameters: @CheckOutID int, @CheckInByAppUserID varchar(20)
UPDATE Checkout SET CheckInStart = GETDATE(), CheckInFinish = GETDATE(), CheckInByAppUserID = @CheckInByAppUserID,
    ModifyDtTm = GETDATE(), LastModifiedByAppUserID = @CheckInByAppUserID
WHERE ID = @CheckOutID AND CheckInFinish IS NULL;
UPDATE REMOTEMACHINE SET FORCEDCHECKIN = 'Y', MODIFYUSERID = @CheckInByAppUserID, MODIFYDTTM = GETDATE()
WHERE MACHINEID = (SELECT MachineName FROM Checkout WHERE ID = @CheckOutID);
