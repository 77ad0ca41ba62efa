-- uspIncomeContactAdjunctiveItem_Insert: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Adds an adjunctive eligibility item (the programme @ADJUNCTIVEID, its proof, whether it counts for the individual
-- only) to a participant's income screening of @SCREENDATE (055 ParticipantManager.SaveAdjunctiveEligibilityContact,
-- the insert command of its data adapter over dsAdjEligibilityContact.IncomeContactAdjunctiveItem, from 062
-- frmIncomeCalculator).
-- Parameters: @STATEWICID varchar(8), @SCREENDATE datetime, @ADJUNCTIVEID int, @PROOFCODE char(2), @INDIVIDUALONLY char(1), @CREATEUSERID varchar(20), @CREATEDTTM datetime, @MODIFYUSERID varchar(20), @MODIFYDTTM datetime
INSERT INTO IncomeContactAdjunctiveItem (STATEWICID, SCREENDATE, ADJUNCTIVEID, PROOFCODE, INDIVIDUALONLY, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM)
VALUES (@STATEWICID, @SCREENDATE, @ADJUNCTIVEID, @PROOFCODE, @INDIVIDUALONLY, @CREATEUSERID, @CREATEDTTM, @MODIFYUSERID, @MODIFYDTTM);
