-- uspCheckoutMachineList: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The machines that checked clinics out between two days (065 frmMIMETOReportCriteria1), of one clinic if given.
-- Parameters: @pBeginDate datetime, @pEndDate datetime, @pClinicID uniqueidentifier
SET NOCOUNT ON;
SELECT DISTINCT c.MachineName FROM Checkout c
WHERE (@pBeginDate IS NULL OR DATEDIFF(day, @pBeginDate, c.CheckOutStart) >= 0)
  AND (@pEndDate IS NULL OR DATEDIFF(day, c.CheckOutStart, @pEndDate) >= 0)
  AND (@pClinicID IS NULL OR EXISTS (SELECT 1 FROM CheckoutClinic k WHERE k.CheckOutID = c.ID AND k.ClinicID = @pClinicID))
ORDER BY c.MachineName;
