-- uspInsertHousehold: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Adds a household (055 Household.Insert, from ParticipantManager.InsertApplicant) under the next key of HOUSEHOLD,
-- handed out as GetNextHouseholdId does, with the address, mailing address, telephones, how heard about WIC and
-- creator it is sent, and gives the new key back as its single value, which Insert keeps as the HouseholdId.
-- Parameters: @pAddress varchar(50), @pState varchar(2), @pZip varchar(9), @pCountyCode varchar(3), @pLegalMunicipalityCode varchar(4), @pLocalMunicipalityCode varchar(4), @pMailAddress varchar(50), @pMailCity varchar(30), @pMailState varchar(2), @pMailZip varchar(9), @pTelephone1 varchar(10), @pTelephoneCommentOne varchar(30), @pTelephone2 varchar(10), @pTelephoneCommentTwo varchar(30), @pLearnedOfWicCode char(1), @pCreateUserId varchar(20)
SET NOCOUNT ON;
INSERT OR IGNORE INTO SEQNUMBERS (KEYCODE, LASTNUMBERUSED) VALUES ('HOUSEHOLD', 0);
UPDATE SEQNUMBERS SET LASTNUMBERUSED = LASTNUMBERUSED + 1 WHERE KEYCODE = 'HOUSEHOLD';
INSERT INTO HOUSEHOLD (HOUSEHOLDID, ADDRESS, STATECD, ZIPCODE, COUNTYCD, LEGALMUNICIPALITYID, LOCALMUNICIPALITYID,
    MAILADDRESS, MAILCITY, MAILSTATE, MAILZIP, TELEPHONE1, COMMENT1, TELEPHONE2, COMMENT2, HOWHEARDABOUTWIC,
    CREATEUSERID, CREATEDTTM, UPDATERECORD)
SELECT RIGHT('00000000' + CAST(LASTNUMBERUSED AS varchar(8)), 8), @pAddress, @pState, @pZip, @pCountyCode,
    @pLegalMunicipalityCode, @pLocalMunicipalityCode, @pMailAddress, @pMailCity, @pMailState, @pMailZip, @pTelephone1,
    @pTelephoneCommentOne, @pTelephone2, @pTelephoneCommentTwo, @pLearnedOfWicCode, @pCreateUserId, GETDATE(), 'N'
FROM SEQNUMBERS WHERE KEYCODE = 'HOUSEHOLD';
SELECT RIGHT('00000000' + CAST(LASTNUMBERUSED AS varchar(8)), 8) FROM SEQNUMBERS WHERE KEYCODE = 'HOUSEHOLD';
