-- uspGetPotentialDupliateParticipants: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The stored potential duplicate pairs with the best match first (055 ParticipantManager.GetPotentialDuplicateParticipants
-- for 062 frmPotentialDuplicateParticipants' state-defined search, read into dsuspGetPotentialDupliateParticipants by
-- column name): the DuplicateParticipants rows FindDuplicateParticipants stored, leaving out the pairs a user resolved
-- as not duplicates (IsDuplicate 'N'), each with both names as "LAST, FIRST" and the first participant's data in the
-- columns the form's criteria columns show (FieldCriteriaID order, as uspGetDuplicateParticipantData; AGENCY and
-- SERVICESITE are names, CAgencyID/CServiceSiteID the ids). At most @Count pairs (the form's "show top"); with
-- @AgencyID, only pairs one of whose participants belongs to that agency.
-- Parameters: @Count varchar(20), @AgencyID varchar(20)
SET NOCOUNT ON;
-- The names as "LAST, FIRST", kept in a typed work table so that the columns are text even when no pair is found.
CREATE TABLE #DisplayNames (STATEWICID varchar(8) NOT NULL, DISPLAYNAME varchar(50) NULL);
INSERT INTO #DisplayNames (STATEWICID, DISPLAYNAME)
SELECT STATEWICID, LASTNAME || ', ' || FIRSTNAME FROM MEMBER
WHERE STATEWICID IN (SELECT StateWICID1 FROM DuplicateParticipants UNION SELECT StateWICID2 FROM DuplicateParticipants);
SELECT d.DuplicateParticipantID AS DuplicateParticipantID, d.StateWICID1 AS StateWICID1, d.StateWICID2 AS StateWICID2,
       d.PercentMatch AS PercentMatch, d.IsDuplicate AS IsDuplicate, d.CREATEUSERID AS CREATEUSERID, d.CREATEDTTM AS CREATEDTTM,
       d.MODIFYUSERID AS MODIFYUSERID, d.MODIFYDTTM AS MODIFYDTTM,
       n1.DISPLAYNAME AS DisplayName1, n2.DISPLAYNAME AS DisplayName2,
       m.STATEWICID AS STATEWICID, m.DATEOFBIRTH AS DATEOFBIRTH, m.FIRSTNAME AS FIRSTNAME, m.MIDDLEINITIAL AS MIDDLEINITIAL,
       m.LASTNAME AS LASTNAME, h.ADDRESS AS Address, lm.NAME AS Name, h.STATECD AS STATECD, h.ZIPCODE AS ZIPCODE,
       h.TELEPHONE1 AS TELEPHONE1, h.TELEPHONE2 AS TELEPHONE2, m.SSN AS SSN, re.RACEDESCRIPTION AS RACEDESCRIPTION,
       re.ETHNICITYDESCRIPTION AS ETHNICITYDESCRIPTION, m.MOTHERFIRSTNAME AS MFIRSTNAME, m.MOTHERMIDDLEINITIAL AS MMIDDLEINITIAL,
       m.MOTHERLASTNAME AS MLASTNAME, c.CERTEFFECTIVEDATE AS CERTEFFECTIVEDATE, m.LASTCHECKLDTU AS LastUseDate,
       a.NAME AS AGENCY, s.SERVICESITENAME AS SERVICESITE, m.HOUSEHOLDID AS HOUSEHOLDID, m.GENDER AS GENDER,
       m.AGENCYID AS CAgencyID, m.SERVICESITEID AS CServiceSiteID
FROM DuplicateParticipants d
JOIN MEMBER m ON m.STATEWICID = d.StateWICID1
JOIN MEMBER m2 ON m2.STATEWICID = d.StateWICID2
JOIN #DisplayNames n1 ON n1.STATEWICID = d.StateWICID1
JOIN #DisplayNames n2 ON n2.STATEWICID = d.StateWICID2
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
LEFT JOIN LOCALMUNICIPALITY lm ON lm.LOCALMUNICIPALITYID = h.LOCALMUNICIPALITYID
LEFT JOIN RACEETHNICITY re ON re.WICRACEETHNICITYCD = m.RACEETHNICITY
LEFT JOIN CERTCONTACT c ON c.CERTIFICATIONID = m.CERTIFICATIONID
LEFT JOIN AGENCY a ON a.AGENCYID = m.AGENCYID
LEFT JOIN SERVICESITE s ON s.AGENCYID = m.AGENCYID AND s.SERVICESITEID = m.SERVICESITEID
WHERE COALESCE(d.IsDuplicate, '') <> 'N'
  AND (@AgencyID IS NULL OR RTRIM(@AgencyID) = '' OR m.AGENCYID = RTRIM(@AgencyID) OR m2.AGENCYID = RTRIM(@AgencyID))
ORDER BY d.PercentMatch DESC, d.DuplicateParticipantID
LIMIT CAST(@Count AS int);
