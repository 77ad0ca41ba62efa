-- uspGetDuplicateParticipantData: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The participant rows the duplicate finder compares (055 ParticipantManager.GetDuplicateParticipantData, read into
-- dsuspGetDuplicateParticipantData by column name; DuplicateParticipantFinder4 for 062 frmPotentialDuplicateParticipants
-- and FindDuplicateParticipants): one row a member with her household's address, city (LOCALMUNICIPALITY.NAME as
-- Name), state, zip and telephones, her race/ethnicity descriptions, her mother's name, the effective date of her
-- current certification, the last day to use of her last benefits, agency, clinic, household, gender and when she was
-- last changed. The columns are in the order of the typed table: DuplicateParticipantConfiguration.FieldCriteriaID is
-- a column's position in it (0 STATEWICID ... 23 ModifyDtt). @StateWicIDs, a comma-separated list of state WIC ids
-- ("20000001,20000002," as the form builds it), limits the rows to those members; left out (NULL), every member.
-- Parameters: @StateWicIDs varchar(8000)
SET NOCOUNT ON;
SELECT m.STATEWICID AS STATEWICID, m.DATEOFBIRTH AS DATEOFBIRTH, m.FIRSTNAME AS FIRSTNAME, m.MIDDLEINITIAL AS MIDDLEINITIAL,
       m.LASTNAME AS LASTNAME, h.ADDRESS AS Address, lm.NAME AS Name, h.STATECD AS STATECD, h.ZIPCODE AS ZIPCODE,
       h.TELEPHONE1 AS TELEPHONE1, h.TELEPHONE2 AS TELEPHONE2, m.SSN AS SSN, re.RACEDESCRIPTION AS RACEDESCRIPTION,
       re.ETHNICITYDESCRIPTION AS ETHNICITYDESCRIPTION, m.MOTHERFIRSTNAME AS MOTHERFIRSTNAME,
       m.MOTHERMIDDLEINITIAL AS MOTHERMIDDLEINITIAL, m.MOTHERLASTNAME AS MOTHERLASTNAME,
       c.CERTEFFECTIVEDATE AS CERTEFFECTIVEDATE, m.LASTCHECKLDTU AS LastUseDate, m.AGENCYID AS AGENCYID,
       m.SERVICESITEID AS SERVICESITEID, m.HOUSEHOLDID AS HOUSEHOLDID, m.GENDER AS GENDER, m.MODIFYDTTM AS ModifyDtt
FROM MEMBER m
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
LEFT JOIN LOCALMUNICIPALITY lm ON lm.LOCALMUNICIPALITYID = h.LOCALMUNICIPALITYID
LEFT JOIN RACEETHNICITY re ON re.WICRACEETHNICITYCD = m.RACEETHNICITY
LEFT JOIN CERTCONTACT c ON c.CERTIFICATIONID = m.CERTIFICATIONID
WHERE @StateWicIDs IS NULL OR instr(',' || @StateWicIDs || ',', ',' || m.STATEWICID || ',') > 0
ORDER BY m.STATEWICID;
