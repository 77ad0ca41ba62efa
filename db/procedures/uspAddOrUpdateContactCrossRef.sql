-- uspAddOrUpdateContactCrossRef: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Joins a contact to a record (022 SystemManager.SaveContactCrossRef): with no @ContactCrossRefID a new
-- ContactCrossRef row, its key the next of GetNextValue 'ContactCrossRef', else that row is changed.
-- @ContactCrossRefIDOut gives the row's ID.
-- Parameters: @ContactCrossRefID int, @TableName varchar(10), @TableKey varchar(10), @ContactID int, @ContactType varchar(10), @Active char(1), @PercentageOfType decimal, @TitleCD varchar(2), @DateAssociated datetime, @DateDisassociated datetime, @ContactCrossRefIDOut int OUTPUT
SET NOCOUNT ON;
IF @ContactCrossRefID IS NULL
BEGIN
    EXEC dbo.GetNextValue 'ContactCrossRef', '', @ContactCrossRefIDOut OUTPUT;
    INSERT INTO ContactCrossRef (ContactCrossRefID, TableName, TableKey, ContactID, ContactType, Active, PercentageOfType, Title,
                                 DateAssociated, DateDisassociated, CreateDtTm)
    VALUES (@ContactCrossRefIDOut, @TableName, @TableKey, @ContactID, @ContactType, @Active, @PercentageOfType, @TitleCD,
            @DateAssociated, @DateDisassociated, GETDATE());
END
ELSE
BEGIN
    UPDATE ContactCrossRef SET TableName = @TableName, TableKey = @TableKey, ContactID = @ContactID, ContactType = @ContactType,
           Active = @Active, PercentageOfType = @PercentageOfType, Title = @TitleCD, DateAssociated = @DateAssociated,
           DateDisassociated = @DateDisassociated, ModifyDtTm = GETDATE()
    WHERE ContactCrossRefID = @ContactCrossRefID;
    SET @ContactCrossRefIDOut = @ContactCrossRefID;
END
