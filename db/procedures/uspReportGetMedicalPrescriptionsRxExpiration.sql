-- uspReportGetMedicalPrescriptionsRxExpiration: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from
-- this file. The Medical Prescription expiration-date reports (055 ParticipantManager.GetMedicalPrescriptionsRxExpiration-
-- ReportData, 062 MedicalPrescriptionExpirationDateInvoker, into 044 MedicalPrescriptionRxExpirationListItem): each
-- participant's prescribed item that requires a medical prescription (FOODITEM.REQUIRESMEDICALRX 'Y') whose prescription
-- ends (SPECIALRXEND) from @pStartDate through @pEndDate, by grantee, agency and clinic, with the participant, physician,
-- the reasons (FOODPRESCRIPTIONITEMREASON, dictionary SPECIALRXREASON, else the codes) and the last date to
-- use of the participant's latest benefits. @pReturnSpecialFormulaItems / @pReturnFoodItems 1 keep the formulas (an item
-- with a FOODITEMFORMULA row) / the other items; both 0 keep all. Filters as in uspReportGetMedicalPrescriptions.
-- Parameters: @pStartDate datetime, @pEndDate datetime, @pGranteeIDs varchar(8000), @pAgencyIDs varchar(8000), @pServiceSiteIDs varchar(8000), @pReturnSpecialFormulaItems bit, @pReturnFoodItems bit, @pExcelOutput bit
SET NOCOUNT ON;
SELECT m.STATEWICID, x.GranteeId, gr.NAME AS GranteeName, m.AGENCYID AS AgencyId, a.NAME AS AgencyName,
       m.SERVICESITEID AS ServiceSiteId, s.SERVICESITENAME AS ServiceSiteName, pi.SPECIALRXEND AS PrescriptionEndDate,
       RTRIM(ISNULL(m.LASTNAME, '')) || ', ' || ISNULL(m.FIRSTNAME, '') AS ParticipantName, f.DESCRIPTION AS Description,
       (SELECT MAX(fs.LASTUSEDATE) FROM FOODINSTRUMENTSET fs WHERE fs.STATEWICID = m.STATEWICID) AS LastDateToUse,
       pi.PHYSICIANNAME AS PhysicianName,
       (SELECT group_concat(ISNULL(d.DESCRIPTION, r.REASONCODE), ', ') FROM FOODPRESCRIPTIONITEMREASON r
        LEFT JOIN REFERENCEDICTIONARY d ON d.CATEGORY = 'SPECIALRXREASON' AND d.EXTERNALID = r.REASONCODE
        WHERE r.STATEWICID = pi.STATEWICID AND r.PRESCRIPTIONDATE = pi.PRESCRIPTIONDATE AND r.FOODITEMID = pi.FOODITEMID) AS Reason
FROM FOODPRESCRIPTIONITEM pi
JOIN FOODITEM f ON f.FOODITEMID = pi.FOODITEMID
JOIN MEMBER m ON m.STATEWICID = pi.STATEWICID
JOIN (SELECT m2.STATEWICID, (SELECT MIN(g.GRANTEEID) FROM GRANTEECLINIC g WHERE g.AGENCYID = m2.AGENCYID) AS GranteeId FROM MEMBER m2) x
  ON x.STATEWICID = m.STATEWICID
LEFT JOIN GRANTEE gr ON gr.GRANTEEID = x.GranteeId
LEFT JOIN AGENCY a ON a.AGENCYID = m.AGENCYID
LEFT JOIN SERVICESITE s ON s.AGENCYID = m.AGENCYID AND s.SERVICESITEID = m.SERVICESITEID
WHERE f.REQUIRESMEDICALRX = 'Y'
  AND (@pStartDate IS NULL OR pi.SPECIALRXEND >= @pStartDate)
  AND (@pEndDate IS NULL OR pi.SPECIALRXEND < DATEADD(day, 1, @pEndDate))
  AND ((ISNULL(@pReturnSpecialFormulaItems, 0) = 0 AND ISNULL(@pReturnFoodItems, 0) = 0)
    OR (@pReturnSpecialFormulaItems = 1 AND EXISTS (SELECT 1 FROM FOODITEMFORMULA ff WHERE ff.FOODITEMID = f.FOODITEMID))
    OR (@pReturnFoodItems = 1 AND NOT EXISTS (SELECT 1 FROM FOODITEMFORMULA ff WHERE ff.FOODITEMID = f.FOODITEMID)))
  AND (@pAgencyIDs IS NULL OR instr(',' || @pAgencyIDs || ',', ',' || m.AGENCYID || ',') > 0)
  AND (@pServiceSiteIDs IS NULL OR instr(';' || REPLACE(@pServiceSiteIDs, CHAR(13), ';') || ';', ';' || m.AGENCYID || ',' || m.SERVICESITEID || ';') > 0)
  AND (@pGranteeIDs IS NULL OR EXISTS (SELECT 1 FROM GRANTEECLINIC g WHERE g.AGENCYID = m.AGENCYID
                                       AND instr(',' || @pGranteeIDs || ',', ',' || g.GRANTEEID || ',') > 0))
ORDER BY m.AGENCYID, m.SERVICESITEID, pi.SPECIALRXEND, ParticipantName;
