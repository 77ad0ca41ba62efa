-- uspReportGetMedicalPrescriptions: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The Medical Prescription Non-Formula / Special Formula reports (055 ParticipantManager.GetMedicalPrescriptionsReportData,
-- 062 MedicalPrescriptionInvoker, into 044 MedicalPrescriptionListItem): for the participation month @pYear/@pMonth, by
-- grantee, agency and clinic and prescribed item, the infants and the women and children whose food prescription holds
-- an item that requires a medical prescription (FOODITEM.REQUIRESMEDICALRX 'Y') prescribed for that month (its
-- SPECIALRXSTART..SPECIALRXEND, an open end running on). @pReturnSpecialFormulaItems 1 takes the formulas (an item with a
-- FOODITEMFORMULA row), @pReturnFoodItems 1 the other items. Filters: comma lists of grantees and agencies, clinics as
-- "agency,clinic" pairs (one a line); NULL takes all.
-- Parameters: @pYear varchar(4), @pMonth varchar(2), @pGranteeIDs varchar(8000), @pAgencyIDs varchar(8000), @pServiceSiteIDs varchar(8000), @pReturnSpecialFormulaItems bit, @pReturnFoodItems bit
SET NOCOUNT ON;
DECLARE @first datetime;
DECLARE @next datetime;
SET @first = CAST(@pYear || '-' || substr('0' || @pMonth, -2) || '-01' AS datetime);
SET @next = DATEADD(month, 1, @first);
SELECT x.GranteeId, gr.NAME AS GranteeName, x.AgencyId, a.NAME AS AgencyName, x.ServiceSiteId, s.SERVICESITENAME AS ServiceSiteName,
       x.Description, SUM(CASE WHEN x.WICSTATUS = 'I' THEN 1 ELSE 0 END) AS InfantCount,
       SUM(CASE WHEN x.WICSTATUS = 'I' THEN 0 ELSE 1 END) AS WomenChildCount,
       CAST(@pYear AS int) * 100 + CAST(@pMonth AS int) AS ParticipationCYM
FROM (SELECT DISTINCT (SELECT MIN(g.GRANTEEID) FROM GRANTEECLINIC g WHERE g.AGENCYID = m.AGENCYID) AS GranteeId,
             m.AGENCYID AS AgencyId, m.SERVICESITEID AS ServiceSiteId, f.DESCRIPTION AS Description, m.STATEWICID, m.WICSTATUS
      FROM FOODPRESCRIPTIONITEM pi
      JOIN FOODITEM f ON f.FOODITEMID = pi.FOODITEMID
      JOIN MEMBER m ON m.STATEWICID = pi.STATEWICID
      WHERE f.REQUIRESMEDICALRX = 'Y'
        AND ISNULL(pi.SPECIALRXSTART, pi.PRESCRIPTIONDATE) < @next
        AND (pi.SPECIALRXEND IS NULL OR pi.SPECIALRXEND >= @first)
        AND ((@pReturnSpecialFormulaItems = 1 AND EXISTS (SELECT 1 FROM FOODITEMFORMULA ff WHERE ff.FOODITEMID = f.FOODITEMID))
          OR (@pReturnFoodItems = 1 AND NOT EXISTS (SELECT 1 FROM FOODITEMFORMULA ff WHERE ff.FOODITEMID = f.FOODITEMID)))
        AND (@pAgencyIDs IS NULL OR instr(',' || @pAgencyIDs || ',', ',' || m.AGENCYID || ',') > 0)
        AND (@pServiceSiteIDs IS NULL OR instr(';' || REPLACE(@pServiceSiteIDs, CHAR(13), ';') || ';', ';' || m.AGENCYID || ',' || m.SERVICESITEID || ';') > 0)
        AND (@pGranteeIDs IS NULL OR EXISTS (SELECT 1 FROM GRANTEECLINIC g WHERE g.AGENCYID = m.AGENCYID
                                             AND instr(',' || @pGranteeIDs || ',', ',' || g.GRANTEEID || ',') > 0))) x
LEFT JOIN GRANTEE gr ON gr.GRANTEEID = x.GranteeId
LEFT JOIN AGENCY a ON a.AGENCYID = x.AgencyId
LEFT JOIN SERVICESITE s ON s.AGENCYID = x.AgencyId AND s.SERVICESITEID = x.ServiceSiteId
GROUP BY x.GranteeId, gr.NAME, x.AgencyId, a.NAME, x.ServiceSiteId, s.SERVICESITENAME, x.Description
ORDER BY x.AgencyId, x.ServiceSiteId, x.Description;
