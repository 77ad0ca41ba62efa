-- uspMIMETO_MachineRegistrationGet: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this
-- file. The network cards (MAC addresses) a remote machine registered with (065 frmRemoteMachineMIMETO).
-- Parameters: @ClientComputerName varchar(100)
SET NOCOUNT ON;
SELECT * FROM MIMETO_MachineRegistration WHERE ClientComputerName = @ClientComputerName ORDER BY MACAddress;
