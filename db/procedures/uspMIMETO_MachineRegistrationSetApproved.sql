-- uspMIMETO_MachineRegistrationSetApproved: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from
-- this file. Approves (Y), refuses (N) or resets (NULL) a remote machine's network card (065 frmRemoteMachineMIMETO).
-- Parameters: @Approved varchar(1), @ClientComputerName varchar(100), @MACAddress varchar(100), @ModifyUserID varchar(20)
UPDATE MIMETO_MachineRegistration SET Approved = @Approved, ModifyUserID = @ModifyUserID, ModifyDtTm = GETDATE()
WHERE ClientComputerName = @ClientComputerName AND MACAddress = @MACAddress;
