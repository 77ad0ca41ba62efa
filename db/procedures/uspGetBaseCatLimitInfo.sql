-- uspGetBaseCatLimitInfo: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The quantity limits of each base food category for one kind of participant (050 FoodInstrumentsManager
-- .GetBaseCatLimitInfo into the typed dataset dsuspGetBaseCatLimitInfo.BaseFoodCategories; 050 BaseQtyLimits, which
-- the food prescription window reads): one row per base category that has a limit (BaseFoodCategoryLimits) for the
-- WIC status @WicStatus, age category @AgeCat, breastfeeding amount @BreastfeedingAmt and mother of multiples @MOM,
-- active ones only where @ActiveOnly; its maximum is MaxFPIII instead of MaxQty where food package III (@FPIII) has one.
-- Parameters: @WicStatus varchar(1), @AgeCat varchar(1), @BreastfeedingAmt varchar(1), @MOM varchar(1), @FPIII bit, @ActiveOnly bit
SET NOCOUNT ON;
SELECT bl.BASEFOODCATEGORYID AS BaseFoodCategoryID,
       CASE WHEN @FPIII = 1 AND bl.MaxFPIII IS NOT NULL THEN bl.MaxFPIII ELSE COALESCE(bl.MaxQty, 0) END AS BaseMaxQty,
       COALESCE(bl.MaxRX, 0) AS BaseMaxRX
FROM BaseFoodCategoryLimits bl
WHERE bl.WICSTATUS = @WicStatus AND bl.AGECATEGORYID = @AgeCat AND bl.BREASTFEEDINGAMOUNT = @BreastfeedingAmt
  AND bl.Multiples = @MOM AND (@ActiveOnly = 0 OR bl.Active = 'Y')
ORDER BY bl.BASEFOODCATEGORYID;
