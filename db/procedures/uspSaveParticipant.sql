-- uspSaveParticipant: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The set-based steps of 055 ParticipantManager.SaveParticipant (the folder's Save, Reinstate, PBF mom notice; the
-- guided scripts), one per @pCode, each in the caller's transaction:
--   1  opens the procedure phase of the save (sent with no other value): nothing to do here.
--   2  @pCertificationId: a valid certification saved with no priority gets the highest WIC priority (the lowest
--      RISKFACTORREFERENCE.PRIORITY) among the risk factors assigned to it (RISKFACTOR), as set up for the WIC
--      status, age category and breastfeeding amounts they were assigned under; left as it is when none matches.
--   3  @pStateWicId: clears an infant's breastfeeding stop reasons (CHILDBFSTOPREASON) before the caller writes
--      the mother's postpartum record's reasons for that infant again.
--   4  @pStateWicId: clears the member's referrals to other programs (OTHPROGRAMCONTACT) before the caller writes
--      the participant's list again as new rows.
-- Parameters: @pCode int, @pStateWicId varchar(8), @pCertificationId decimal(18,0)
SET NOCOUNT ON;
IF @pCode = 2
    UPDATE CERTCONTACT
    SET CERTASSIGNEDPRIORITY = (SELECT MIN(rr.PRIORITY)
                                FROM RISKFACTOR rf
                                JOIN RISKFACTORREFERENCE rr ON rr.RISKFACTORID = rf.RISKFACTORID
                                     AND rr.WICSTATUS = rf.WICSTATUS
                                     AND rr.AGECATEGORYID = IFNULL(rf.AGECATEGORYID, rr.AGECATEGORYID)
                                     AND rr.AMOUNTBREASTFEEDING = IFNULL(rf.AMOUNTBREASTFEEDING, rr.AMOUNTBREASTFEEDING)
                                     AND rr.AmountBreastfeeding2 = IFNULL(rf.AmountBreastfeeding2, rr.AmountBreastfeeding2)
                                WHERE rf.CERTIFICATIONID = @pCertificationId AND IFNULL(rr.PRIORITY, '') <> '')
    WHERE CERTIFICATIONID = @pCertificationId
      AND IFNULL(CERTASSIGNEDPRIORITY, '') = ''
      AND EXISTS (SELECT 1
                  FROM RISKFACTOR rf
                  JOIN RISKFACTORREFERENCE rr ON rr.RISKFACTORID = rf.RISKFACTORID
                       AND rr.WICSTATUS = rf.WICSTATUS
                       AND rr.AGECATEGORYID = IFNULL(rf.AGECATEGORYID, rr.AGECATEGORYID)
                       AND rr.AMOUNTBREASTFEEDING = IFNULL(rf.AMOUNTBREASTFEEDING, rr.AMOUNTBREASTFEEDING)
                       AND rr.AmountBreastfeeding2 = IFNULL(rf.AmountBreastfeeding2, rr.AmountBreastfeeding2)
                  WHERE rf.CERTIFICATIONID = @pCertificationId AND IFNULL(rr.PRIORITY, '') <> '');
ELSE IF @pCode = 3
    DELETE FROM CHILDBFSTOPREASON WHERE STATEWICID = @pStateWicId;
ELSE IF @pCode = 4
    DELETE FROM OTHPROGRAMCONTACT WHERE STATEWICID = @pStateWicId;
