-- uspGetAddressAndContactInfo: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The contacts and the addresses of one record (@TableName, e.g. 'VENDOR', and its key @TableKey) through their
-- cross references, first the contacts, then the addresses (its own and its contacts' of table ContactXR), with the columns of 022 dsAddressesAndContacts
-- (SystemManager.GetAddressesAndContactsDataSet names the two results Contacts and Addresses). The type and title
-- descriptions come from the reference dictionary (ContactType, VndTitle, AddressType), the county's from COUNTY.
-- Parameters: @TableName varchar(10), @TableKey varchar(10)
SET NOCOUNT ON;
SELECT x.ContactCrossRefID, x.TableName, x.TableKey, x.ContactType, ct.DESCRIPTION AS ContactTypeDesc,
       x.PercentageOfType, x.Title AS TitleCd, tt.DESCRIPTION AS Title, x.DateAssociated, x.DateDisassociated, x.Active,
       c.ContactID, c.Salutation, c.FirstName, c.MiddleInitial, c.LastName, c.Suffix, c.Telephone, c.Extension,
       c.CellNumber, c.FaxNumber, c.SSN, c.DateOfBirth, c.EmailAddress1, c.EmailAddress2, c.WICStores, c.NonWICStores
FROM ContactCrossRef x
INNER JOIN Contact c ON c.ContactID = x.ContactID
LEFT JOIN REFERENCEDICTIONARY ct ON ct.CATEGORY = 'ContactType' AND ct.EXTERNALID = x.ContactType
LEFT JOIN REFERENCEDICTIONARY tt ON tt.CATEGORY = 'VndTitle' AND tt.EXTERNALID = x.Title
WHERE x.TableName = @TableName AND x.TableKey = @TableKey
ORDER BY x.ContactCrossRefID;
SELECT x.AddressCrossRefID, x.TableName, x.TableKey, x.AddressType, at.DESCRIPTION AS AddressTypeDesc, x.Active,
       a.AddressID, a.Address1, a.Address2, a.City, a.StateCd, a.ZIPCode, a.CountyCd, co.NAME AS CountyName,
       a.LegalMunicipalityID
FROM AddressCrossRef x
INNER JOIN Address a ON a.AddressID = x.AddressID
LEFT JOIN REFERENCEDICTIONARY at ON at.CATEGORY = 'AddressType' AND at.EXTERNALID = x.AddressType
LEFT JOIN COUNTY co ON co.COUNTYCD = a.CountyCd
WHERE x.TableName = @TableName AND x.TableKey = @TableKey
   OR x.TableName = 'ContactXR' AND x.TableKey IN (SELECT CAST(cx.ContactCrossRefID AS varchar(10)) FROM ContactCrossRef cx WHERE cx.TableName = @TableName AND cx.TableKey = @TableKey)
ORDER BY x.AddressCrossRefID;
