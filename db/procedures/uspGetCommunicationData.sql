-- uspGetCommunicationData: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- One communication template with its sender (022 SystemManager.GetCommunicationData), with the columns
-- 022 CommunicationData.PopulateFromDataSet reads.
-- Parameters: @CommunicationTemplateID int
SET NOCOUNT ON;
SELECT t.CommunicationTemplateID, t.CommunicationSenderID, t.SystemName, t.ProcessName, t.FunctionName, t.Subject, t.Body,
       s.SenderName, s.SenderAddress, s.SenderDescription,
       t.ActiveFrom AS TemplateActiveFrom, t.ActiveTo AS TemplateActiveTo,
       s.ActiveFrom AS SenderActiveFrom, s.ActiveTo AS SenderActiveTo
FROM CommunicationTemplate t
LEFT JOIN CommunicationSender s ON s.CommunicationSenderID = t.CommunicationSenderID
WHERE t.CommunicationTemplateID = @CommunicationTemplateID;
