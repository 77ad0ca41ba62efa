-- uspGetEBTReconciliationData: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The EBT reconciliation of @StartDate through @EndDate (050 EBTReconciliation.LoadData, run by 041
-- BatchProcessManager.PerformEBTReconciliation and the state office's report): three result sets, in the columns
-- of dsEBTReconciliation, which CheckForDiscrepancies reads.
--   1 DetailRecords: the EBT processor's records of the period, the activity rows (EBTWICACTIVITY, by
--     ActivityDateTime) that carry the number of an issuance this system sent (EBTISSUANCECROSSREF), with the
--     issuance's participant and first and last use dates (FOODINSTRUMENTSET).
--   2 SpiritRecords: this system's benefit item details (FOODINSTRUMENTITEMDETAIL, by CREATEDTTM) of the period,
--     summed per household, category, subcategory and transaction type.
--   3 ReconciliationErrors: per issuance number, category and subcategory, where the two sides' quantities
--     differ or one side has none; ErrorDesc is followed by the household id in the message.
-- Parameters: @StartDate datetime, @EndDate datetime
SET NOCOUNT ON;
SELECT a.ClinicID AS Clinic, a.HouseholdID AS HouseHoldID, s.STATEWICID AS StateWicID,
       a.Category AS Category, a.SubCategory AS SubCategory, a.TransactionCd AS TransactionCode,
       a.Quantity AS Quantity,
       CONVERT(varchar(10), s.FIRSTUSEDATE, 101) AS StartDate, CONVERT(varchar(10), s.LASTUSEDATE, 101) AS EndDate,
       x.EBTISSUANCENBR AS IssuanceNumber, CAST(a.PaidAmount AS varchar(20)) AS PaidAmount
FROM EBTWICACTIVITY a
JOIN EBTISSUANCECROSSREF x ON x.EBTISSUANCENBR = CAST(a.UniqueIssuanceNr AS int)
LEFT JOIN FOODINSTRUMENTSET s ON s.FOODINSTRUMENTSETID = x.FOODINSTRUMENTSETID
WHERE a.UniqueIssuanceNr IS NOT NULL AND a.UniqueIssuanceNr <> ''
  AND a.ActivityDateTime >= @StartDate AND a.ActivityDateTime <= @EndDate
ORDER BY a.HouseholdID, x.EBTISSUANCENBR, a.Category, a.SubCategory;

SELECT m.HOUSEHOLDID AS HouseHoldID, d.FOODCATEGORYCD AS Category, d.FOODSUBCATEGORYCD AS SubCategory,
       d.TRANSACTIONTYPEID AS TransactionCode, SUM(d.ITEMQUANTITY) AS Quantity
FROM FOODINSTRUMENTITEMDETAIL d
JOIN FOODINSTRUMENTSET s ON s.FOODINSTRUMENTSETID = d.FOODINSTRUMENTSETID
LEFT JOIN MEMBER m ON m.STATEWICID = s.STATEWICID
WHERE d.CREATEDTTM >= @StartDate AND d.CREATEDTTM <= @EndDate
GROUP BY m.HOUSEHOLDID, d.FOODCATEGORYCD, d.FOODSUBCATEGORYCD, d.TRANSACTIONTYPEID
ORDER BY m.HOUSEHOLDID, d.FOODCATEGORYCD, d.FOODSUBCATEGORYCD, d.TRANSACTIONTYPEID;

WITH SPIRIT AS (
    SELECT x.EBTISSUANCENBR AS NBR, d.FOODCATEGORYCD AS CAT, d.FOODSUBCATEGORYCD AS SUBCAT,
           MIN(d.FOODINSTRUMENTID) AS FIID, MIN(d.TRANSACTIONTYPEID) AS TRANTYPE, SUM(d.ITEMQUANTITY) AS QTY,
           s.FOODINSTRUMENTSETID AS SETID
    FROM FOODINSTRUMENTITEMDETAIL d
    JOIN FOODINSTRUMENTSET s ON s.FOODINSTRUMENTSETID = d.FOODINSTRUMENTSETID
    LEFT JOIN EBTISSUANCECROSSREF x ON x.FOODINSTRUMENTSETID = s.FOODINSTRUMENTSETID
    WHERE d.CREATEDTTM >= @StartDate AND d.CREATEDTTM <= @EndDate
    GROUP BY x.EBTISSUANCENBR, s.FOODINSTRUMENTSETID, d.FOODCATEGORYCD, d.FOODSUBCATEGORYCD
), EBT AS (
    SELECT x.EBTISSUANCENBR AS NBR, a.Category AS CAT, a.SubCategory AS SUBCAT, MIN(a.TransactionCd) AS TRANTYPE,
           MIN(a.HouseholdID) AS HHID, SUM(a.Quantity) AS QTY, x.FOODINSTRUMENTSETID AS SETID
    FROM EBTWICACTIVITY a
    JOIN EBTISSUANCECROSSREF x ON x.EBTISSUANCENBR = CAST(a.UniqueIssuanceNr AS int)
    WHERE a.UniqueIssuanceNr IS NOT NULL AND a.UniqueIssuanceNr <> ''
      AND a.ActivityDateTime >= @StartDate AND a.ActivityDateTime <= @EndDate
    GROUP BY x.EBTISSUANCENBR, x.FOODINSTRUMENTSETID, a.Category, a.SubCategory
), DIFF AS (
    SELECT CASE WHEN e.NBR IS NULL THEN 'Benefits not found at the EBT processor for household '
                ELSE 'Benefit quantities differ for household ' END AS ErrorDesc,
           sp.SETID, sp.FIID, sp.NBR, sp.CAT, sp.SUBCAT, sp.TRANTYPE, sp.QTY AS SPIRITQTY, e.QTY AS EBTQTY, e.HHID
    FROM SPIRIT sp
    LEFT JOIN EBT e ON e.NBR = sp.NBR AND e.CAT = sp.CAT AND e.SUBCAT = sp.SUBCAT
    WHERE e.NBR IS NULL OR e.QTY <> sp.QTY
    UNION ALL
    SELECT 'Benefits not found in SPIRIT for household ', e.SETID, NULL, e.NBR, e.CAT, e.SUBCAT, e.TRANTYPE, NULL, e.QTY, e.HHID
    FROM EBT e
    WHERE NOT EXISTS (SELECT 1 FROM SPIRIT sp WHERE sp.NBR = e.NBR AND sp.CAT = e.CAT AND sp.SUBCAT = e.SUBCAT)
)
SELECT df.ErrorDesc, df.FIID AS FoodInstrumentID, ss.SERVICESITENAME AS ServiceSiteName,
       COALESCE(m.HOUSEHOLDID, df.HHID) AS HouseholdID, s.STATEWICID AS StateWICID,
       df.CAT AS FoodCategoryCD, df.SUBCAT AS FoodSubcategoryCD, df.TRANTYPE AS TransactionTypeID,
       CAST(df.SPIRITQTY AS varchar(20)) AS SPIRITQty,
       CONVERT(varchar(10), s.FIRSTUSEDATE, 101) AS FirstUseDate, CONVERT(varchar(10), s.LASTUSEDATE, 101) AS LastUseDate,
       CAST(df.NBR AS varchar(20)) AS EBTIssuanceNbr, CAST(df.EBTQTY AS varchar(20)) AS QUALATIAQty
FROM DIFF df
LEFT JOIN FOODINSTRUMENTSET s ON s.FOODINSTRUMENTSETID = df.SETID
LEFT JOIN MEMBER m ON m.STATEWICID = s.STATEWICID
LEFT JOIN SERVICESITE ss ON ss.AGENCYID = s.AGENCYID AND ss.SERVICESITEID = s.SERVICESITEID
ORDER BY COALESCE(m.HOUSEHOLDID, df.HHID), df.NBR, df.CAT, df.SUBCAT;
