-- GetEbtIssuance: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The EBT shopping list of the participant folder's benefit history (062 ctlFIHistory.GetShoppingList, into
-- dsEBTIssuance's Aggregated table, which 009 frmEBTBenefitIssuanceReport prints): the benefits sent to the EBT
-- account (sets with an EBTISSUANCECROSSREF issuance number) of the household (@participantHouseholdId) or the
-- participant (@participantWicId) whose last day to use is today or later, a row for each member, first and last day
-- to use and EBT category/subcategory, with the quantity in the subcategory's unit (the items' quantity times the
-- distribution item's EBT unit conversion, where it has one).
-- Parameters: @participantHouseholdId nvarchar(20), @participantWicId nvarchar(20)
SET NOCOUNT ON;
SELECT s.STATEWICID AS StateWICID, m.FIRSTNAME AS FirstName, m.LASTNAME AS LastName,
       CAST(MIN(x.EBTISSUANCENBR) AS varchar(12)) AS IssuanceID,
       strftime('%Y-%m-%d %H:%M:%S.000', s.FIRSTUSEDATE) AS FDTU, strftime('%Y-%m-%d %H:%M:%S.000', s.LASTUSEDATE) AS LDTU,
       d.FOODCATEGORYCD AS Cat, d.FOODSUBCATEGORYCD AS SubCat, IFNULL(c.SUBCATSHORTDESCRIPTION, d.DESCRIPTION) AS [Desc],
       CAST(SUM(i.ITEMQUANTITY * IFNULL(d.EBTCATSUBCATUNITCONVERSION, 1)) AS varchar(20)) AS Qty, c.UNITOFMEASURECD AS Units,
       strftime('%Y-%m-%d %H:%M:%S.000', IFNULL(s.PRINTEDFDTU, s.FIRSTUSEDATE)) AS PrintedFDTU,
       MAX(CASE WHEN d.AllowServiceSiteRedemption = 'Y' THEN 1 ELSE 0 END) AS AllowOnStRdmptn,
       CAST(MIN(d.DISTRIBUTIONITEMID) AS varchar(12)) AS FoodDistId,
       CAST(MIN(d.ServiceSiteRedemptionPrice) AS varchar(20)) AS OnSiteRdmptnPrc
FROM FOODINSTRUMENTSET s
JOIN MEMBER m ON m.STATEWICID = s.STATEWICID
JOIN EBTISSUANCECROSSREF x ON x.FOODINSTRUMENTSETID = s.FOODINSTRUMENTSETID
JOIN FOODINSTRUMENT f ON f.FOODINSTRUMENTSETID = s.FOODINSTRUMENTSETID AND f.VOIDEDDATE IS NULL
JOIN FOODINSTRUMENTITEM i ON i.FOODINSTRUMENTID = f.FOODINSTRUMENTID
JOIN FOODDISTRIBUTIONITEM d ON d.DISTRIBUTIONITEMID = i.DISTRIBUTIONITEMID
LEFT JOIN EBTFOODCATSUBCATEGORY c ON c.FOODCATEGORYCD = d.FOODCATEGORYCD AND c.FOODSUBCATEGORYCD = d.FOODSUBCATEGORYCD
WHERE (m.HOUSEHOLDID = @participantHouseholdId OR s.STATEWICID = @participantWicId)
  AND s.LASTUSEDATE >= date('now', 'localtime')
GROUP BY s.STATEWICID, m.FIRSTNAME, m.LASTNAME, s.FIRSTUSEDATE, s.LASTUSEDATE, s.PRINTEDFDTU, d.FOODCATEGORYCD,
         d.FOODSUBCATEGORYCD, c.SUBCATSHORTDESCRIPTION, d.DESCRIPTION, c.UNITOFMEASURECD
ORDER BY s.STATEWICID, s.FIRSTUSEDATE, d.FOODCATEGORYCD, d.FOODSUBCATEGORYCD;
