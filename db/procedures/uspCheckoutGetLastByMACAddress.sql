-- uspCheckoutGetLastByMACAddress: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this
-- file. The latest checkouts of the machines registered with a network card (MAC address), newest first.
-- Parameters: @TopRecs int, @MACAddress varchar(100)
SET NOCOUNT ON;
SELECT TOP (@TopRecs) c.* FROM Checkout c
WHERE c.MachineName IN (SELECT ClientComputerName FROM MIMETO_MachineRegistration WHERE MACAddress = @MACAddress)
ORDER BY c.CheckOutStart DESC, c.ID DESC;
