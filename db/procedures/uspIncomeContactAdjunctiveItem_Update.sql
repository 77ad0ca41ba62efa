-- uspIncomeContactAdjunctiveItem_Update: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Changes the proof and the individual-only mark of a participant's adjunctive eligibility item of the income
-- screening of @SCREENDATE (055 ParticipantManager.SaveAdjunctiveEligibilityContact, the update command of its data
-- adapter; the key is the participant, the screening and the programme).
-- Parameters: @STATEWICID varchar(8), @SCREENDATE datetime, @ADJUNCTIVEID int, @PROOFCODE char(2), @INDIVIDUALONLY char(1), @CREATEUSERID varchar(20), @CREATEDTTM datetime, @MODIFYUSERID varchar(20), @MODIFYDTTM datetime
UPDATE IncomeContactAdjunctiveItem
SET PROOFCODE = @PROOFCODE, INDIVIDUALONLY = @INDIVIDUALONLY, MODIFYUSERID = @MODIFYUSERID, MODIFYDTTM = @MODIFYDTTM
WHERE STATEWICID = @STATEWICID AND SCREENDATE = @SCREENDATE AND ADJUNCTIVEID = @ADJUNCTIVEID;
