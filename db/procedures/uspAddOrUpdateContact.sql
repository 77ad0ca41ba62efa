-- uspAddOrUpdateContact: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Saves a person of a record's contacts (022 SystemManager.SaveContact): with no @ContactID a new Contact row, its
-- key the next of GetNextValue 'Contact', else the row of that ID is changed. @ContactIDOut gives the row's ID.
-- Parameters: @ContactID int, @Salutation varchar(5), @FirstName varchar(20), @MiddleInitial varchar(1), @LastName varchar(25), @Suffix varchar(5), @Telephone varchar(10), @Extension varchar(8), @CellNumber varchar(10), @FaxNumber varchar(10), @SSN varchar(9), @EmailAddress1 varchar(100), @EmailAddress2 varchar(100), @WICStores decimal, @NonWICStores decimal, @DateOfBirth datetime, @ContactIDOut int OUTPUT
SET NOCOUNT ON;
IF @ContactID IS NULL
BEGIN
    EXEC dbo.GetNextValue 'Contact', '', @ContactIDOut OUTPUT;
    INSERT INTO Contact (ContactID, Salutation, FirstName, MiddleInitial, LastName, Suffix, Telephone, Extension, CellNumber,
                         FaxNumber, SSN, EmailAddress1, EmailAddress2, WICStores, NonWICStores, DateOfBirth, CreateDtTm)
    VALUES (@ContactIDOut, @Salutation, @FirstName, @MiddleInitial, @LastName, @Suffix, @Telephone, @Extension, @CellNumber,
            @FaxNumber, @SSN, @EmailAddress1, @EmailAddress2, @WICStores, @NonWICStores, @DateOfBirth, GETDATE());
END
ELSE
BEGIN
    UPDATE Contact SET Salutation = @Salutation, FirstName = @FirstName, MiddleInitial = @MiddleInitial, LastName = @LastName,
           Suffix = @Suffix, Telephone = @Telephone, Extension = @Extension, CellNumber = @CellNumber, FaxNumber = @FaxNumber,
           SSN = @SSN, EmailAddress1 = @EmailAddress1, EmailAddress2 = @EmailAddress2, WICStores = @WICStores,
           NonWICStores = @NonWICStores, DateOfBirth = @DateOfBirth, ModifyDtTm = GETDATE()
    WHERE ContactID = @ContactID;
    SET @ContactIDOut = @ContactID;
END
