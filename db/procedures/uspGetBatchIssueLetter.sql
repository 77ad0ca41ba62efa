-- uspGetBatchIssueLetter: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The letters of a batch (030 BatchIssuePrinter.PrintLetters / PrintLabels through 050
-- FoodInstrumentsManager.GetBatchIssueLetters, one BatchIssueLetter a row): one row a household whose benefits the
-- batch issued, with its clinic and agency, its mailing address and representatives, and the serial numbers of the
-- benefits issued to it (the first and the last, joined by ' - ').
-- Parameters: @BatchIssueId int
SET NOCOUNT ON;
SELECT b.BatchIssueID AS BatchIssueID, ss.SERVICESITENAME AS ClinicName,
       ss.ADDRESS + CHAR(13) + CHAR(10) + ss.CITY + ', ' + ss.STATECD + ' ' + ss.ZIPCODE AS ClinicMailingAddress,
       h.MAILADDRESS + CHAR(13) + CHAR(10) + h.MAILCITY + ', ' + h.MAILSTATE + ' ' + h.MAILZIP AS HouseholdMailingAddress,
       h.AUTHREPFIRSTNAME + ' ' + h.AUTHREPLASTNAME AS AuthRepName,
       h.ALTREP1FIRSTNAME + ' ' + h.ALTREP1LASTNAME AS AltRep1Name,
       h.ALTREP2FIRSTNAME + ' ' + h.ALTREP2LASTNAME AS AltRep2Name,
       MIN(fi.SERIALNO) + ' - ' + MAX(fi.SERIALNO) AS BenefitSerialNumbers,
       a.NAME AS AgencyName, b.IssueDate AS IssueDate, h.HOUSEHOLDID AS HouseholdID
FROM BatchIssue b
INNER JOIN BatchIssueDetail d ON d.BatchIssueID = b.BatchIssueID
INNER JOIN FOODINSTRUMENTSET s ON s.FOODINSTRUMENTSETID = d.FoodInstrumentSetID
INNER JOIN FOODINSTRUMENT fi ON fi.FOODINSTRUMENTSETID = s.FOODINSTRUMENTSETID
INNER JOIN MEMBER m ON m.STATEWICID = s.STATEWICID
INNER JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
INNER JOIN SERVICESITE ss ON ss.AGENCYID = b.AgencyId AND ss.SERVICESITEID = b.ServiceSiteId
INNER JOIN AGENCY a ON a.AGENCYID = b.AgencyId
WHERE b.BatchIssueID = @BatchIssueId
GROUP BY b.BatchIssueID, ss.SERVICESITENAME, ss.ADDRESS, ss.CITY, ss.STATECD, ss.ZIPCODE, h.MAILADDRESS, h.MAILCITY, h.MAILSTATE,
         h.MAILZIP, h.AUTHREPFIRSTNAME, h.AUTHREPLASTNAME, h.ALTREP1FIRSTNAME, h.ALTREP1LASTNAME, h.ALTREP2FIRSTNAME,
         h.ALTREP2LASTNAME, a.NAME, b.IssueDate, h.HOUSEHOLDID
ORDER BY h.HOUSEHOLDID;
