-- uspVendorQuickSearch: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The vendor search of the event reassignment (064 frmReassignment.SearchForVendor, 059 VendorManager.VendorQuickSearch,
-- from VendorFolder's Event Log > Reassign): the vendor of @VendorID and/or of the stamp number @VendorStampNumber (the
-- vendor's own or one of its VENDORSTAMP rows; either NULL when the caller leaves it out) with its store name and its
-- active physical address (ADDRESSCROSSREF 'Phys').
-- Parameters: @VendorID varchar(6), @VendorStampNumber varchar(7)
SET NOCOUNT ON;
SELECT v.VENDORID, v.TRADENAME, a.ADDRESS1 AS PHYSICALADDRESS, a.CITY AS PHYSICALCITY, a.STATECD AS PHYSICALSTATECD,
       a.ZIPCODE AS PHYSICALZIPCODE
FROM VENDOR v
LEFT JOIN ADDRESSCROSSREF x ON x.TABLENAME = 'VENDOR' AND x.TABLEKEY = v.VENDORID AND x.ADDRESSTYPE = 'Phys' AND IFNULL(x.ACTIVE, 'Y') = 'Y'
LEFT JOIN ADDRESS a ON a.ADDRESSID = x.ADDRESSID
WHERE (@VendorID IS NULL OR v.VENDORID = @VendorID)
  AND (@VendorStampNumber IS NULL OR v.STAMPNUMBER = @VendorStampNumber
       OR EXISTS (SELECT 1 FROM VENDORSTAMP s WHERE s.VENDORID = v.VENDORID AND s.STAMPNUMBER = @VendorStampNumber))
  AND (@VendorID IS NOT NULL OR @VendorStampNumber IS NOT NULL)
ORDER BY v.VENDORID;
