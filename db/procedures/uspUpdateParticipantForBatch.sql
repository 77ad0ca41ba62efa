-- uspUpdateParticipantForBatch: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Writes one member's row of the Batch Issue Resolution list (BatchIssueResolution) as 009
-- BenefitValidatorSp.UpdateBatchIssueResolution computed it (055 ParticipantManager.UpdateParticipantForBatch): the row
-- of that member is replaced. A value the caller leaves out is NULL. The benefit dates are kept as the yyyy-MM-dd text
-- their varchar(10) parameters hold (the SQL Server stand-in stores a date-like text in its datetime form).
-- Parameters: @StateWicID varchar(8), @HouseHoldlD varchar(8), @LastName varchar(25), @FirstName varchar(20), @MiddleInitial varchar(1), @City varchar(30), @Clinic varchar(200), @DateOfBirth datetime, @LastLdtu datetime, @Category varchar(1), @CertEndDate datetime, @MidCertDueDate datetime, @IssueFrequency varchar(1), @LastNutedu datetime, @LastAnthrop datetime, @LastBloodWork datetime, @Ready varchar(5), @Issues varchar(8000), @CertStartDate datetime, @ClinicID varchar(3), @AgencyID varchar(3), @CertTermReason varchar(1), @IsTermed varchar(1), @Issues2 varchar(8000), @IsBatch varchar(1), @IsSelected varchar(5), @CertificationId int, @PFDTU1 varchar(10), @FDTU1 varchar(10), @LDTU1 varchar(10), @FDTU2 varchar(10), @LDTU2 varchar(10), @FDTU3 varchar(10), @LDTU3 varchar(10), @FDTU4 varchar(10), @LDTU4 varchar(10), @SuggestedCuttoffDate varchar(10)
SET NOCOUNT ON;
DELETE FROM BatchIssueResolution WHERE STATEWICID = @StateWicID;
INSERT INTO BatchIssueResolution (STATEWICID, HOUSEHOLDID, LASTNAME, FIRSTNAME, MIDDLEINITIAL, CITY, CLINIC, DOB, LASTLDTU,
    CATEGORY, CERTENDDATE, MIDCERTDUEDATE, ISSUANCEFREQUENCY, LASTNUTEDU, LASTANTHROP, LASTBLOODWORK, READY, ISSUES,
    CERTSTARTDATE, CLINICID, AGENCYID, CERTTERMREASON, ISTERMED, ISSUES2, ISBATCH, ISSELECTED, CERTIFICATIONID,
    PFDTU1, FDTU1, LDTU1, FDTU2, LDTU2, FDTU3, LDTU3, FDTU4, LDTU4, SUGGESTEDCUTTOFFDATE)
VALUES (@StateWicID, @HouseHoldlD, @LastName, @FirstName, @MiddleInitial, @City, @Clinic, @DateOfBirth, @LastLdtu,
    @Category, @CertEndDate, @MidCertDueDate, @IssueFrequency, @LastNutedu, @LastAnthrop, @LastBloodWork, @Ready, @Issues,
    @CertStartDate, @ClinicID, @AgencyID, @CertTermReason, @IsTermed, @Issues2, @IsBatch, @IsSelected, @CertificationId,
    LEFT(@PFDTU1, 10), LEFT(@FDTU1, 10), LEFT(@LDTU1, 10), LEFT(@FDTU2, 10), LEFT(@LDTU2, 10), LEFT(@FDTU3, 10), LEFT(@LDTU3, 10),
    LEFT(@FDTU4, 10), LEFT(@LDTU4, 10), LEFT(@SuggestedCuttoffDate, 10));
