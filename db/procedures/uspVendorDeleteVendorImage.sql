-- uspVendorDeleteVendorImage: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Deletes a vendor's documents of the occurrence (EVENT or FOLLOWUPACTIVITY) given, as uspVendorSaveVendorImage wrote
-- them (059 VendorManager.DeleteDocument: the Document event or follow-up deleted, and 064 Document Scanning's Delete).
-- Parameters: @pOccurenceId int
SET NOCOUNT ON;
DELETE FROM VENDORIMAGE WHERE OCCURENCEID = @pOccurenceId;
