-- ConvertTitleToVndTitle: a scalar function that the SQL Server stand-in (stubs/SqlServer) puts in place of each call
-- dbo.ConvertTitleToVndTitle(title), from this file. The code of a contact's title written out (022
-- SystemManager.SaveAddressesAndContacts, when a vendor contact comes with a title and no title code): the
-- reference dictionary's VndTitle entry of that description, NULL when there is none.
-- Parameters: @Title
(SELECT EXTERNALID FROM REFERENCEDICTIONARY WHERE CATEGORY = 'VndTitle' AND DESCRIPTION = @Title)
