-- uspGetCurrentCommunicationTemplates: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The communication templates of one system (@SystemName, e.g. 'Vendor') active today (022
-- SystemManager.GetCurrentCommunicationTemplates, listed by 040 frmSelectCommunicationTemplate, which hides the id column;
-- 057 SystemServicesAgent filters the list by its columns [Process Name] and [Function Name]).
-- Parameters: @SystemName varchar(50)
SET NOCOUNT ON;
SELECT t.CommunicationTemplateID, t.ProcessName AS [Process Name], t.FunctionName AS [Function Name], t.Subject,
       s.SenderName AS [Sent By], s.SenderAddress AS [Sent From]
FROM CommunicationTemplate t
LEFT JOIN CommunicationSender s ON s.CommunicationSenderID = t.CommunicationSenderID
WHERE t.SystemName = @SystemName
  AND (t.ActiveFrom IS NULL OR t.ActiveFrom <= GETDATE())
  AND (t.ActiveTo IS NULL OR t.ActiveTo >= GETDATE())
ORDER BY t.ProcessName, t.FunctionName;
