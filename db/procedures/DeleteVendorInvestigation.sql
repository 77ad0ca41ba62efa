-- DeleteVendorInvestigation: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Deletes a compliance investigation, keyed by its event's ID, with its high-risk criteria and referrals, as 059
-- VendorManager.SaveVendorInvestigation wrote them (the Compliance Investigation event deleted, from the event delete
-- of VendorManagerBase).
-- Parameters: @VendorInvestigationID int
SET NOCOUNT ON;
DELETE FROM VendorInvestigationDetails WHERE VendorInvestigationID = @VendorInvestigationID;
DELETE FROM VendorInvestigationReferrals WHERE VendorInvestigationID = @VendorInvestigationID;
DELETE FROM VendorInvestigation WHERE VendorInvestigationID = @VendorInvestigationID;
