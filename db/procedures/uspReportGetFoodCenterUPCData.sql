-- uspReportGetFoodCenterUPCData: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The food handed out at the direct-distribution counter (048 DIRFoodDistributionManager.LoadDIRFoodDistributed, for
-- the food distribution reports of 001 frmGenerateReports and 062 FoodCenterUPCReportInvoker): a row for each item of
-- each redemption (DIRECTDISTRIBUTIONTRANS / DIRECTDISTRIBUTIONTRANSITEM, and the items the counter's check-out, 001
-- frmRedemption, redeems of a direct-distribution food instrument: FOODINSTRUMENTITEMREDEEMED by its purchase date, the
-- participant of its grocery list) in the date range, with the participant's agency and clinic, the item's food
-- category and description, the brand item or UPC handed out and the units redeemed.
-- An agency list (ids with commas) keeps the rows of those agencies, a food center list (lines "agency,clinic", as
-- 061 CtlReportInputBase.ServiceSiteIDs gives them) the rows of those clinics; a parameter not given keeps all.
-- Parameters: @pStartDate datetime, @pEndDate datetime, @pAgencyIds varchar(8000), @pServiceSiteIDs varchar(8000), @pIncludeDetail bit, @pIncludeSummary bit
SET NOCOUNT ON;
DECLARE @rows TABLE (AgencyID varchar(3), AgencyName varchar(50), ServiceSiteId varchar(3), ServiceSiteName varchar(50),
                     BaseFoodCategoryDescription varchar(30), ItemDescription varchar(60), UPCCD varchar(20),
                     UPCDescription varchar(60), RedeemedQty decimal(18,2));
INSERT INTO @rows
SELECT u.AGENCYID AS AgencyID, a.NAME AS AgencyName, u.SERVICESITEID AS ServiceSiteId, s.SERVICESITENAME AS ServiceSiteName,
       c.DESCRIPTION AS BaseFoodCategoryDescription, d.DESCRIPTION AS ItemDescription, u.UPCCD AS UPCCD,
       COALESCE(u.UPCDESCRIPTION, d.DESCRIPTION) AS UPCDescription, u.QTY AS RedeemedQty
FROM (SELECT m.AGENCYID, m.SERVICESITEID, t.TRANSDT AS DT, i.DISTRIBUTIONITEMID, i.INVENTORYQTY AS QTY, NULL AS UPCDESCRIPTION,
             (SELECT b.BRANDFOODITEM FROM V_DIRECTDIST_BRAND_FOOD_ITEMS b WHERE b.INVENTORYID = i.INVENTORYID LIMIT 1) AS UPCCD
      FROM DIRECTDISTRIBUTIONTRANS t
      JOIN DIRECTDISTRIBUTIONTRANSITEM i ON i.DIRECTDISTRIBUTIONTRANSID = t.DIRECTDISTRIBUTIONTRANSID
      JOIN MEMBER m ON m.STATEWICID = t.STATEWICID
      UNION ALL
      SELECT m.AGENCYID, m.SERVICESITEID, r.PURCHASEDATE, r.DISTRIBUTIONITEMID, r.REDEEMEDQUANTITY,
             (SELECT e.UpcDESCRIPTION FROM EbtAuthorizedUpc e WHERE e.UpcCd = r.UPCCD LIMIT 1), r.UPCCD
      FROM FOODINSTRUMENTITEMREDEEMED r
      JOIN FOODINSTRUMENT f ON f.FOODINSTRUMENTID = r.FOODINSTRUMENTID AND f.DELIVERYSYSTEMTYPE = 'D'
      JOIN V_DIRECTDIST_GROCERY_LIST g ON g.SERIALNO = f.SERIALNO
      JOIN MEMBER m ON m.STATEWICID = g.STATEWICID) u
LEFT JOIN AGENCY a ON a.AGENCYID = u.AGENCYID
LEFT JOIN SERVICESITE s ON s.AGENCYID = u.AGENCYID AND s.SERVICESITEID = u.SERVICESITEID
LEFT JOIN FOODDISTRIBUTIONITEM d ON d.DISTRIBUTIONITEMID = u.DISTRIBUTIONITEMID
LEFT JOIN BASEFOODCATEGORY c ON c.BASEFOODCATEGORYID = d.BASEFOODCATEGORYID
WHERE (@pStartDate IS NULL OR u.DT >= @pStartDate)
  AND (@pEndDate IS NULL OR u.DT < DATEADD(day, 1, @pEndDate))
  AND (@pAgencyIds IS NULL OR (',' || @pAgencyIds || ',') LIKE ('%,' || u.AGENCYID || ',%'))
  AND (@pServiceSiteIDs IS NULL OR (CHAR(13) || @pServiceSiteIDs || CHAR(13)) LIKE ('%' || CHAR(13) || u.AGENCYID || ',' || u.SERVICESITEID || CHAR(13) || '%'));
SELECT * FROM @rows ORDER BY BaseFoodCategoryDescription, ItemDescription;
