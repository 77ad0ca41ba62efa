-- uspGetVendorViolationReportItems: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The Vendor Violations report (059 VendorManager.GetVendorViolationReportData, from 064 frmViolationsAndSanctions): each
-- violation (VIOLATION, the Violation Found follow-up of its id) that occurred from @pStartDate through @pEndDate, of the
-- vendors in status @pStatusCode and in the lists given (ids joined with commas; each left out when NULL), with the
-- vendor's stamp, trade name and the criterion columns, its type's classification, the type of the event or activity
-- it was found under (EVENTTYPE of its parent, EVENTRELATIONSHIP or FOLLOWUPRELATIONSHIP), the fines assessed for it
-- (VENDORFINEVIOLATIONS) and its sanction points. The manager sorts the rows.
-- Parameters: @pStartDate datetime, @pEndDate datetime, @pStatusCode varchar(1), @pVendorIds varchar(8000), @pCorporateParentIds varchar(8000), @pPeerGroupCodes varchar(8000), @pCountyCodes varchar(8000), @pZipCodes varchar(8000), @pAreaIds varchar(8000), @pUserIds varchar(8000)
SET NOCOUNT ON;
SELECT v.VENDORID, v.STAMPNUMBER, v.TRADENAME, v.CORPORATEPARENTID, v.PEERGROUP, a.COUNTYCD, a.PHYSICALZIPCODE, v.AREAID,
       v.USERID, t.CLASSIFICATION, vi.VIOLATIONTYPEID, vi.OCCURREDDATE, d.DESCRIPTION AS PARENTDESC,
       (SELECT SUM(fv.FINEAMOUNT) FROM VENDORFINEVIOLATIONS fv WHERE fv.VIOLATIONID = vi.VIOLATIONID) AS FINEASSESSED,
       vi.SANCTIONPOINTS
FROM VIOLATION vi
JOIN VENDOR v ON v.VENDORID = vi.VENDORID
LEFT JOIN v_Vendor_Addresses a ON a.VendorID = v.VENDORID
LEFT JOIN VIOLATIONTYPE t ON t.CATEGORY = vi.CATEGORY AND t.VIOLATIONTYPEID = vi.VIOLATIONTYPEID
LEFT JOIN (SELECT r.FOLLOWUPACTIVITYID AS ID, e.TYPE FROM EVENTRELATIONSHIP r JOIN EVENT e ON e.EVENTID = r.EVENTID
           UNION ALL
           SELECT r.CHILDFOLLOWUPACTIVITYID, f.TYPE FROM FOLLOWUPRELATIONSHIP r
           JOIN FOLLOWUPACTIVITY f ON f.FOLLOWUPACTIVITYID = r.PARENTFOLLOWUPACTIVITYID) p ON p.ID = vi.VIOLATIONID
LEFT JOIN REFERENCEDICTIONARY d ON d.CATEGORY = 'EVENTTYPE' AND d.EXTERNALID = CAST(p.TYPE AS varchar(10))
WHERE date(vi.OCCURREDDATE) BETWEEN date(@pStartDate) AND date(@pEndDate)
  AND (@pStatusCode IS NULL OR v.CURRENTSTATUS = @pStatusCode)
  AND (@pVendorIds IS NULL OR instr(',' || REPLACE(@pVendorIds, ' ', '') || ',', ',' || v.VENDORID || ',') > 0)
  AND (@pCorporateParentIds IS NULL OR instr(',' || REPLACE(@pCorporateParentIds, ' ', '') || ',', ',' || v.CORPORATEPARENTID || ',') > 0)
  AND (@pPeerGroupCodes IS NULL OR instr(',' || REPLACE(@pPeerGroupCodes, ' ', '') || ',', ',' || v.PEERGROUP || ',') > 0)
  AND (@pCountyCodes IS NULL OR instr(',' || REPLACE(@pCountyCodes, ' ', '') || ',', ',' || a.COUNTYCD || ',') > 0)
  AND (@pZipCodes IS NULL OR instr(',' || REPLACE(@pZipCodes, ' ', '') || ',', ',' || a.PHYSICALZIPCODE || ',') > 0)
  AND (@pAreaIds IS NULL OR instr(',' || REPLACE(@pAreaIds, ' ', '') || ',', ',' || v.AREAID || ',') > 0)
  AND (@pUserIds IS NULL OR instr(',' || REPLACE(@pUserIds, ' ', '') || ',', ',' || v.USERID || ',') > 0);
