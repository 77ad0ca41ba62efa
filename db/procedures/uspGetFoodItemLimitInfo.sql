-- uspGetFoodItemLimitInfo: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The quantity limits of each food item for one kind of participant (050 FoodInstrumentsManager.GetFoodItemLimitInfo
-- into the typed dataset dsuspGetFoodItemLimitInfo.FoodLimits; 009 CalculatorInputData.LoadFoodLimits, which the
-- food prescription and issuing benefits, CheckProcess.SetBenefitIssuanceItems, read through FoodItemCalculator2).
-- One row per active food item (FOODITEM.ACTIVE 'Y'), of base category @BaseCat and/or item @FoodItemID when given,
-- that has a limit for the WIC status @WicStatus, age category @AgeCat, breastfeeding amount @BreastfeedingAmt and
-- mother of multiples @MOM ('Y'/'N'; a limit of Multiples 'X' is either, the exact one first): the item's system-added
-- risk factor association (RiskFactorAssociation, rule 'S') of a risk factor of @StateWicID's certification (the lowest
-- id), else its own active limit (FoodItemLimits), else the active limit of its base food category
-- (BaseFoodCategoryLimits). LimitDesc is "<key>-<origin>" as FoodItemCalculator2 and frmFoodPrescriptionLimitDetails
-- read it: the key is the WIC status, age category, breastfeeding amount and multiples sent (the CKey that the window
-- matches) and then the multiples of the limit row used (the character the window drops), the origin "R:<risk
-- factor>" for an association, "F" for an item limit and "B" for a base category limit (same unit of measure, no
-- conversion), led by "3" when food package III (@FPIII) replaces MaxQty by MaxFPIII. The combined
-- maxima with food (MaxWithFood, MaxFormWithThisFood) are left NULL, which the calculator reads as unlimited.
-- Parameters: @WicStatus varchar(1), @AgeCat varchar(1), @BreastfeedingAmt varchar(1), @MOM varchar(1), @FPIII bit, @StateWicID varchar(8), @BaseCat varchar(1), @FoodItemID int
SET NOCOUNT ON;
SELECT f.FOODITEMID AS FOODITEMID,
       f.DESCRIPTION AS Description,
       f.BASEFOODCATEGORYID AS BaseFoodCategoryID,
       CASE WHEN @FPIII = 1 AND COALESCE(ra.MaxFPIII, il.MaxFPIII, bl.MaxFPIII) IS NOT NULL
            THEN COALESCE(ra.MaxFPIII, il.MaxFPIII, bl.MaxFPIII)
            ELSE COALESCE(ra.MaxQty, il.MaxQty, bl.MaxQty, 0) END AS MaxQty,
       COALESCE(ra.MaxRX, il.MaxRX, bl.MaxRX, 0) AS MaxRX,
       COALESCE(ra.InitialQty, il.InitialQty, bl.InitialQty, 0) AS InitialQty,
       COALESCE(ra.MinQty, il.MinQty, bl.MinQty, 0) AS MinQty,
       COALESCE(ra.MaxQtyOnCheck, il.MaxQtyOnCheck, bl.MaxQtyOnCheck, 0) AS MaxQtyOnCheck,
       COALESCE(ra.IncrementQty, il.IncrementQty, bl.IncrementQty, 0) AS IncrementQty,
       COALESCE(ra.RetailPkgQty, il.RetailPkgQty, bl.RetailPkgQty, 1) AS RetailPkgQty,
       COALESCE(ra.Distribution, il.Distribution, bl.Distribution, f.DISTRIBUTIONRULE, '') AS Distribution,
       @WicStatus || @AgeCat || @BreastfeedingAmt || @MOM || COALESCE(ra.Multiples, il.Multiples, bl.Multiples) || '-'
         || CASE WHEN @FPIII = 1 AND COALESCE(ra.MaxFPIII, il.MaxFPIII, bl.MaxFPIII) IS NOT NULL THEN '3' ELSE '' END
         || CASE WHEN ra.FoodItemID IS NOT NULL THEN 'R:' || ra.RiskFactorID WHEN il.FoodItemID IS NOT NULL THEN 'F' ELSE 'B' END AS LimitDesc,
       NULL AS MaxWithFood,
       NULL AS MaxFormWithThisFood
FROM FOODITEM f
LEFT JOIN RiskFactorAssociation ra ON ra.FoodItemID = f.FOODITEMID AND ra.WICSTATUS = @WicStatus AND ra.AGECATEGORYID = @AgeCat
      AND ra.BREASTFEEDINGAMOUNT = @BreastfeedingAmt AND ra.RiskFactorAssociationRule = 'S'
      AND ra.RiskFactorID || ',' || ra.Multiples = (SELECT MIN(a.RiskFactorID || ',' || a.Multiples) FROM RiskFactorAssociation a
          JOIN MEMBER m ON m.STATEWICID = @StateWicID JOIN RISKFACTOR r ON r.CERTIFICATIONID = m.CERTIFICATIONID AND r.RISKFACTORID = a.RiskFactorID
          WHERE a.FoodItemID = f.FOODITEMID AND a.WICSTATUS = @WicStatus AND a.AGECATEGORYID = @AgeCat
            AND a.BREASTFEEDINGAMOUNT = @BreastfeedingAmt AND a.RiskFactorAssociationRule = 'S' AND a.Multiples IN (@MOM, 'X'))
LEFT JOIN FoodItemLimits il ON il.FoodItemID = f.FOODITEMID AND il.WICSTATUS = @WicStatus AND il.AGECATEGORYID = @AgeCat
      AND il.BREASTFEEDINGAMOUNT = @BreastfeedingAmt AND il.Active = 'Y'
      AND il.Multiples = (SELECT MIN(l.Multiples) FROM FoodItemLimits l WHERE l.FoodItemID = f.FOODITEMID AND l.WICSTATUS = @WicStatus
          AND l.AGECATEGORYID = @AgeCat AND l.BREASTFEEDINGAMOUNT = @BreastfeedingAmt AND l.Active = 'Y' AND l.Multiples IN (@MOM, 'X'))
LEFT JOIN BaseFoodCategoryLimits bl ON bl.BASEFOODCATEGORYID = f.BASEFOODCATEGORYID AND bl.WICSTATUS = @WicStatus
      AND bl.AGECATEGORYID = @AgeCat AND bl.BREASTFEEDINGAMOUNT = @BreastfeedingAmt AND bl.Active = 'Y'
      AND bl.Multiples = (SELECT MIN(b.Multiples) FROM BaseFoodCategoryLimits b WHERE b.BASEFOODCATEGORYID = f.BASEFOODCATEGORYID
          AND b.WICSTATUS = @WicStatus AND b.AGECATEGORYID = @AgeCat AND b.BREASTFEEDINGAMOUNT = @BreastfeedingAmt AND b.Active = 'Y'
          AND b.Multiples IN (@MOM, 'X'))
WHERE f.ACTIVE = 'Y'
  AND (ra.FoodItemID IS NOT NULL OR il.FoodItemID IS NOT NULL OR bl.BASEFOODCATEGORYID IS NOT NULL)
  AND (@BaseCat IS NULL OR f.BASEFOODCATEGORYID = @BaseCat)
  AND (@FoodItemID IS NULL OR f.FOODITEMID = @FoodItemID)
ORDER BY f.BASEFOODCATEGORYID, f.SortOrder, f.FOODITEMID;
