-- uspGetFoodItemLimitInfo: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The quantity limits of each food item for one kind of participant (050 FoodInstrumentsManager.GetFoodItemLimitInfo
-- into the typed dataset dsuspGetFoodItemLimitInfo.FoodLimits; 009 CalculatorInputData.LoadFoodLimits, which the
-- food prescription and issuing benefits, CheckProcess.SetBenefitIssuanceItems, read through FoodItemCalculator2).
-- One row per active food item (FOODITEM.ACTIVE 'Y'), of base category @BaseCat and/or item @FoodItemID when given,
-- that has a limit for the WIC status @WicStatus, age category @AgeCat, breastfeeding amount @BreastfeedingAmt and
-- mother of multiples @MOM ('Y'/'N'): the item's own active limit (FoodItemLimits), else the active limit of its base
-- food category (BaseFoodCategoryLimits). LimitDesc is "<key>-<origin>" as FoodItemCalculator2 and
-- frmFoodPrescriptionLimitDetails read it: the key is the WIC status, age category, breastfeeding amount and
-- multiples of the limit row, the origin "F" for an item limit and "B" for a base category limit (same unit of
-- measure, no conversion), led by "3" when food package III (@FPIII) replaces MaxQty by MaxFPIII. The combined
-- maxima with food (MaxWithFood, MaxFormWithThisFood) are left NULL, which the calculator reads as unlimited.
-- @StateWicID is taken and not used (no limits by risk factor here).
-- Parameters: @WicStatus varchar(1), @AgeCat varchar(1), @BreastfeedingAmt varchar(1), @MOM varchar(1), @FPIII bit, @StateWicID varchar(8), @BaseCat varchar(1), @FoodItemID int
SET NOCOUNT ON;
SELECT f.FOODITEMID AS FOODITEMID,
       f.DESCRIPTION AS Description,
       f.BASEFOODCATEGORYID AS BaseFoodCategoryID,
       CASE WHEN @FPIII = 1 AND COALESCE(il.MaxFPIII, bl.MaxFPIII) IS NOT NULL
            THEN COALESCE(il.MaxFPIII, bl.MaxFPIII)
            ELSE COALESCE(il.MaxQty, bl.MaxQty, 0) END AS MaxQty,
       COALESCE(il.MaxRX, bl.MaxRX, 0) AS MaxRX,
       COALESCE(il.InitialQty, bl.InitialQty, 0) AS InitialQty,
       COALESCE(il.MinQty, bl.MinQty, 0) AS MinQty,
       COALESCE(il.MaxQtyOnCheck, bl.MaxQtyOnCheck, 0) AS MaxQtyOnCheck,
       COALESCE(il.IncrementQty, bl.IncrementQty, 0) AS IncrementQty,
       COALESCE(il.RetailPkgQty, bl.RetailPkgQty, 1) AS RetailPkgQty,
       COALESCE(il.Distribution, bl.Distribution, f.DISTRIBUTIONRULE, '') AS Distribution,
       @WicStatus || @AgeCat || @BreastfeedingAmt || @MOM || '-'
         || CASE WHEN @FPIII = 1 AND COALESCE(il.MaxFPIII, bl.MaxFPIII) IS NOT NULL THEN '3' ELSE '' END
         || CASE WHEN il.FoodItemID IS NOT NULL THEN 'F' ELSE 'B' END AS LimitDesc,
       NULL AS MaxWithFood,
       NULL AS MaxFormWithThisFood
FROM FOODITEM f
LEFT JOIN FoodItemLimits il ON il.FoodItemID = f.FOODITEMID AND il.WICSTATUS = @WicStatus AND il.AGECATEGORYID = @AgeCat
      AND il.BREASTFEEDINGAMOUNT = @BreastfeedingAmt AND il.Multiples = @MOM AND il.Active = 'Y'
LEFT JOIN BaseFoodCategoryLimits bl ON bl.BASEFOODCATEGORYID = f.BASEFOODCATEGORYID AND bl.WICSTATUS = @WicStatus
      AND bl.AGECATEGORYID = @AgeCat AND bl.BREASTFEEDINGAMOUNT = @BreastfeedingAmt AND bl.Multiples = @MOM AND bl.Active = 'Y'
WHERE f.ACTIVE = 'Y'
  AND (il.FoodItemID IS NOT NULL OR bl.BASEFOODCATEGORYID IS NOT NULL)
  AND (@BaseCat IS NULL OR f.BASEFOODCATEGORYID = @BaseCat)
  AND (@FoodItemID IS NULL OR f.FOODITEMID = @FoodItemID)
ORDER BY f.BASEFOODCATEGORYID, f.SortOrder, f.FOODITEMID;
