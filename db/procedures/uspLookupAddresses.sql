-- uspLookupAddresses: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The addresses already kept that match what the user typed in the address lookup (022 SystemManager.LookupAddress,
-- 061 frmAddressLookup from the address manager's Lookup): each criterion given (address lines and city as a part of
-- the line, state, ZIP as its start) must match. The address picked is copied into the address being edited with its
-- AddressID, so that record then shares it (GetSharedAddresses).
-- Parameters: @Address1 varchar(50), @Address2 varchar(50), @City varchar(30), @StateCd varchar(2), @ZIPCode varchar(9)
SET NOCOUNT ON;
SELECT a.AddressID, a.Address1, a.Address2, a.City, a.StateCd, a.ZIPCode, a.LegalMunicipalityID, a.CountyCd
FROM Address a
WHERE (COALESCE(@Address1, '') = '' OR a.Address1 LIKE '%' || @Address1 || '%')
  AND (COALESCE(@Address2, '') = '' OR a.Address2 LIKE '%' || @Address2 || '%')
  AND (COALESCE(@City, '') = '' OR a.City LIKE '%' || @City || '%')
  AND (COALESCE(@StateCd, '') = '' OR a.StateCd = @StateCd)
  AND (COALESCE(@ZIPCode, '') = '' OR a.ZIPCode LIKE @ZIPCode || '%')
ORDER BY a.Address1, a.City;
