-- uspAddVendorFineAssociatedViolations: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The violations of vendor @VendorID that a new fine may be associated with (059 VendorManager.AddVendorFineAssociatedViolations
-- fills an untyped data set; read as the claim's list is, by the web services client): each violation of the vendor (VIOLATION) with the description of its type (VIOLATIONTYPE), latest first.
-- Parameters: @VendorID varchar(6)
SET NOCOUNT ON;
SELECT v.VIOLATIONID, v.OCCURREDDATE AS OccurredDate, t.DESCRIPTION AS Description, v.CATEGORY, v.VIOLATIONTYPEID
FROM VIOLATION v
LEFT JOIN VIOLATIONTYPE t ON t.CATEGORY = v.CATEGORY AND t.VIOLATIONTYPEID = v.VIOLATIONTYPEID
WHERE v.VENDORID = @VendorID
ORDER BY v.OCCURREDDATE DESC, v.VIOLATIONID;
