-- uspSaveCommunicationData: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Saves a communication template and its sender (022 SystemManager.SaveCommunicationData, from 061
-- frmEditCommunicationTemplate): with no (or a 0) @CommunicationSenderID a new CommunicationSender row, its key the next
-- of GetNextValue 'CommunicationSender', else that row is changed; the same for the template and
-- @CommunicationTemplateID. Both IDs go back in their parameters.
-- Parameters: @SystemName varchar(50), @ProcessName varchar(50), @FunctionName varchar(50), @Subject varchar(250), @Body text, @SenderName varchar(100), @SenderAddress varchar(100), @SenderDescription varchar(100), @CommunicationTemplateID int OUTPUT, @CommunicationSenderID int OUTPUT
SET NOCOUNT ON;
IF ISNULL(@CommunicationSenderID, 0) = 0
BEGIN
    EXEC dbo.GetNextValue 'CommunicationSender', '', @CommunicationSenderID OUTPUT;
    INSERT INTO CommunicationSender (CommunicationSenderID, SenderName, SenderAddress, SenderDescription, ActiveFrom)
    VALUES (@CommunicationSenderID, @SenderName, @SenderAddress, @SenderDescription, GETDATE());
END
ELSE
BEGIN
    UPDATE CommunicationSender SET SenderName = @SenderName, SenderAddress = @SenderAddress, SenderDescription = @SenderDescription
    WHERE CommunicationSenderID = @CommunicationSenderID;
END
IF ISNULL(@CommunicationTemplateID, 0) = 0
BEGIN
    EXEC dbo.GetNextValue 'CommunicationTemplate', '', @CommunicationTemplateID OUTPUT;
    INSERT INTO CommunicationTemplate (CommunicationTemplateID, CommunicationSenderID, SystemName, ProcessName, FunctionName,
                                       Subject, Body, ActiveFrom)
    VALUES (@CommunicationTemplateID, @CommunicationSenderID, @SystemName, @ProcessName, @FunctionName, @Subject, @Body, GETDATE());
END
ELSE
BEGIN
    UPDATE CommunicationTemplate SET CommunicationSenderID = @CommunicationSenderID, SystemName = @SystemName,
           ProcessName = @ProcessName, FunctionName = @FunctionName, Subject = @Subject, Body = @Body
    WHERE CommunicationTemplateID = @CommunicationTemplateID;
END
