-- uspSaveCheckLayout: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The check layout saved (050 FoodInstrumentsManager.SaveCheckLayout, from 066 frmCheckLayoutConfiguration).
-- Parameters: @LayoutID int, @ChecksPerPage int, @CheckHeight int, @CheckItemOffset int, @ModifyUserId varchar(20), @ModifyDttm datetime, @UseCheckLayout varchar(1)
SET NOCOUNT ON;
UPDATE CHECKLAYOUT
SET CHECKSPERPAGE = @ChecksPerPage, CHECKHEIGHT = @CheckHeight, CHECKITEMOFFSET = @CheckItemOffset,
    USECHECKLAYOUT = @UseCheckLayout, MODIFYUSERID = @ModifyUserId, MODIFYDTTM = @ModifyDttm
WHERE LAYOUTID = @LayoutID;
