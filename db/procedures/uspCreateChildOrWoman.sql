-- uspCreateChildOrWoman: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- A certification attempt whose Demographics step changes the applicant's category across groups (infant/child,
-- postpartum woman, pregnant woman; 045 frmCertificationStep's OK, then the incomplete certification is removed and the
-- folder starts one for the new category): 055 ParticipantManager.CreateChildOrWoman runs one step per @pCode, in one
-- transaction, saving the woman, pregnancy and postpartum rows itself.
--   2  three result sets, one row each: how many pregnancies the member's household has recorded (PREGNANCY), the
--      member's latest certification id (text, '0' when none) and how many certifications the member has (CERTCONTACT).
--   1  the member takes the new category, birth date and gender; an infant or child gets the CHILD row the folder reads.
--      The representative's names and household id go to the external participant system, which is off here.
--   3  (infant or child, no pregnancy in the household) the household's smoking environment is kept on the child.
--   4  (infant or child already certified) that certification carries the member's new category.
--   6  (a woman, the household has a recorded pregnancy) nothing more is kept here: her pregnancy and postpartum rows,
--      with the household's smoking environment, are the ones the manager has just saved.
-- Parameters: @pStateWicId varchar(8), @pCode int, @pWicStatus char(1), @pDateOfBirth datetime, @pGender char(1), @pHouseholdId varchar(8), @pAuthRepFirstName varchar(20), @pAuthRepLastName varchar(25), @pSmokingEnvironmentCode char(1), @pCertificationId decimal(18,0)
SET NOCOUNT ON;
IF @pCode = 2
BEGIN
    SELECT COUNT(*) FROM PREGNANCY p JOIN MEMBER m ON m.STATEWICID = p.STATEWICID
    WHERE m.HOUSEHOLDID = (SELECT HOUSEHOLDID FROM MEMBER WHERE STATEWICID = @pStateWicId);
    SELECT CAST(ISNULL(MAX(CERTIFICATIONID), 0) AS varchar(10)) FROM CERTCONTACT WHERE STATEWICID = @pStateWicId;
    SELECT COUNT(*) FROM CERTCONTACT WHERE STATEWICID = @pStateWicId;
END
IF @pCode = 1
BEGIN
    UPDATE MEMBER SET WICSTATUS = @pWicStatus, DATEOFBIRTH = @pDateOfBirth, GENDER = @pGender, MODIFYDTTM = GETDATE()
    WHERE STATEWICID = @pStateWicId;
    IF (@pWicStatus = 'I' OR @pWicStatus = 'C') AND NOT EXISTS (SELECT 1 FROM CHILD WHERE STATEWICID = @pStateWicId)
        INSERT INTO CHILD (STATEWICID, CREATEDTTM, UPDATERECORD) VALUES (@pStateWicId, GETDATE(), 'N');
END
IF @pCode = 3
    UPDATE CHILD SET HOUSEHOLDSMOKING = @pSmokingEnvironmentCode, MODIFYDTTM = GETDATE() WHERE STATEWICID = @pStateWicId;
IF @pCode = 4
    UPDATE CERTCONTACT SET CERTWICSTATUS = (SELECT WICSTATUS FROM MEMBER WHERE STATEWICID = @pStateWicId)
    WHERE CERTIFICATIONID = @pCertificationId AND STATEWICID = @pStateWicId;
