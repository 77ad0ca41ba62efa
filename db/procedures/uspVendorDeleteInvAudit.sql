-- uspVendorDeleteInvAudit: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Deletes an inventory audit with its entry lines, benefits and invoice lines (059 VendorManager.DeleteInvAudit: the
-- Inventory Audit event or follow-up deleted, by its occurrence alone, @InvAuditID 0; 064 frmInvAud cancelled, by
-- the audit alone, @OccurenceID 0): the audit @InvAuditID, else the audits whose EventID is @OccurenceID.
-- Parameters: @OccurenceID int, @InvAuditID int
SET NOCOUNT ON;
SELECT InvAuditID INTO #audits FROM InvAudit
WHERE (ISNULL(@InvAuditID, 0) > 0 AND InvAuditID = @InvAuditID) OR (ISNULL(@InvAuditID, 0) <= 0 AND EventID = @OccurenceID);
DELETE FROM InvAuditEntry WHERE InvAuditID IN (SELECT InvAuditID FROM #audits);
DELETE FROM InvAuditFI WHERE InvAuditID IN (SELECT InvAuditID FROM #audits);
DELETE FROM InvAuditInvoice WHERE InvAuditID IN (SELECT InvAuditID FROM #audits);
DELETE FROM InvAudit WHERE InvAuditID IN (SELECT InvAuditID FROM #audits);
DROP TABLE #audits;
