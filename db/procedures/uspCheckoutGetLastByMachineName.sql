-- uspCheckoutGetLastByMachineName: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this
-- file. A remote machine's latest checkouts, newest first (065 frmRemoteMachineMIMETO: its check-out/check-in status).
-- Parameters: @TopRecs int, @MachineName varchar(50)
SET NOCOUNT ON;
SELECT TOP (@TopRecs) * FROM Checkout WHERE MachineName = @MachineName ORDER BY CheckOutStart DESC, ID DESC;
