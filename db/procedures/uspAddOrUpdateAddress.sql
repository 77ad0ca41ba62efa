-- uspAddOrUpdateAddress: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Saves an address (022 SystemManager.SaveAddress): with no @AddressID a new Address row, its key the next of
-- GetNextValue 'Address' (as 046 AddressMapping draws it), else the row of that ID is changed. @AddressIDOut gives
-- the row's ID. Where a legal municipality is given, its name is stored as the City (the vendor physical address's City
-- list gives the municipality alone); else @City as sent.
-- Parameters: @AddressID int, @Address1 varchar(50), @Address2 varchar(50), @City varchar(30), @StateCd varchar(2), @ZIPCode varchar(9), @LegalMunicipalityID varchar(4), @CountyCd varchar(3), @AddressIDOut int OUTPUT
SET NOCOUNT ON;
SELECT @City = NAME FROM LEGALMUNICIPALITY WHERE LEGALMUNICIPALITYID = @LegalMunicipalityID;
IF @AddressID IS NULL
BEGIN
    EXEC dbo.GetNextValue 'Address', '', @AddressIDOut OUTPUT;
    INSERT INTO Address (AddressID, Address1, Address2, City, StateCd, ZIPCode, LegalMunicipalityID, CountyCd, CreateDtTm)
    VALUES (@AddressIDOut, @Address1, @Address2, @City, @StateCd, @ZIPCode, @LegalMunicipalityID, @CountyCd, GETDATE());
END
ELSE
BEGIN
    UPDATE Address SET Address1 = @Address1, Address2 = @Address2, City = @City, StateCd = @StateCd, ZIPCode = @ZIPCode,
           LegalMunicipalityID = @LegalMunicipalityID, CountyCd = @CountyCd, ModifyDtTm = GETDATE()
    WHERE AddressID = @AddressID;
    SET @AddressIDOut = @AddressID;
END
