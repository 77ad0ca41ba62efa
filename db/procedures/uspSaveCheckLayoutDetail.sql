-- uspSaveCheckLayoutDetail: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- One field of the check layout saved (050 FoodInstrumentsManager.SaveCheckLayout): its position, font and justification.
-- Parameters: @LayoutID int, @FieldId int, @XPosition int, @YPosition int, @FontID int, @RightJustified varchar(1), @TestCharacters varchar(50), @ModifyUserId varchar(20), @ModifyDttm datetime
SET NOCOUNT ON;
UPDATE CHECKLAYOUTDETAIL
SET XPOSITION = @XPosition, YPOSITION = @YPosition, FONTID = @FontID, RIGHTJUSTIFIED = @RightJustified,
    TESTCHARACTERS = @TestCharacters, MODIFYUSERID = @ModifyUserId, MODIFYDTTM = @ModifyDttm
WHERE LAYOUTID = @LayoutID AND FIELDID = @FieldId;
