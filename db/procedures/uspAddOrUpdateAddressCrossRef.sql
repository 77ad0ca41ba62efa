-- uspAddOrUpdateAddressCrossRef: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Joins an address to a record as one of its address types (022 SystemManager.SaveAddressCrossRef): with no
-- @AddressCrossRefID a new AddressCrossRef row, its key the next of GetNextValue 'AddressCrossRef', else that row is
-- changed. @AddressCrossRefIDOut gives the row's ID.
-- Parameters: @AddressCrossRefID int, @TableName varchar(10), @TableKey varchar(10), @AddressID int, @AddressType varchar(5), @Active char(1), @AddressCrossRefIDOut int OUTPUT
SET NOCOUNT ON;
IF @AddressCrossRefID IS NULL
BEGIN
    EXEC dbo.GetNextValue 'AddressCrossRef', '', @AddressCrossRefIDOut OUTPUT;
    INSERT INTO AddressCrossRef (AddressCrossRefID, TableName, TableKey, AddressID, AddressType, Active, CreateDtTm)
    VALUES (@AddressCrossRefIDOut, @TableName, @TableKey, @AddressID, @AddressType, @Active, GETDATE());
END
ELSE
BEGIN
    UPDATE AddressCrossRef SET TableName = @TableName, TableKey = @TableKey, AddressID = @AddressID, AddressType = @AddressType,
           Active = @Active, ModifyDtTm = GETDATE()
    WHERE AddressCrossRefID = @AddressCrossRefID;
    SET @AddressCrossRefIDOut = @AddressCrossRefID;
END
