-- uspFIRedemption_Select: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The Food Instrument Redemption report (044 FIRedemption.LoadFIRedemption into dsFIRedemption.FIRedemption, from 062
-- frmStateOfficeReportList): for the participation month @PARTICPATIONCYM (CCYYMM), the food instruments of the benefit
-- sets of that month (FOODINSTRUMENTSET PARTICIPATIONDATE) by agency, clinic, WIC status and instrument type: how many
-- were issued (not voided), how many were redeemed (paid) and the amount paid. @AGENCYID, @CLINICID and @WICSTATUS '*'
-- take every agency, clinic or status (the dialog's ReportBY: 1 clinic, 2 agency, 3 state, 4 all; the report groups).
-- Parameters: @AGENCYID varchar(3), @CLINICID varchar(3), @REPORTBY int, @WICSTATUS varchar(1), @PARTICPATIONCYM varchar(6)
SET NOCOUNT ON;
SELECT s.AGENCYID AS AgencyID, a.NAME AS Name, s.SERVICESITEID AS ClinicID, ss.SERVICESITENAME AS ClinicName,
       s.WICSTATUS AS WICSTATUS,
       SUM(CASE WHEN f.VOIDEDDATE IS NULL THEN 1 ELSE 0 END) AS NoChecksISSued,
       SUM(CASE WHEN f.PAIDDATE IS NOT NULL THEN 1 ELSE 0 END) AS NOChecksRedeemed,
       CAST(SUM(CASE WHEN f.PAIDDATE IS NOT NULL THEN IFNULL(f.PAIDAMT, 0) ELSE 0 END) AS decimal(18,2)) AS AmountRedeemed,
       f.FOODINSTRUMENTTYPE AS FOODINSTRUMENTTYPE
FROM FOODINSTRUMENTSET s
JOIN FOODINSTRUMENT f ON f.FOODINSTRUMENTSETID = s.FOODINSTRUMENTSETID
LEFT JOIN AGENCY a ON a.AGENCYID = s.AGENCYID
LEFT JOIN SERVICESITE ss ON ss.AGENCYID = s.AGENCYID AND ss.SERVICESITEID = s.SERVICESITEID
WHERE CAST(s.PARTICIPATIONDATE AS varchar(6)) = @PARTICPATIONCYM
  AND (@AGENCYID = '*' OR s.AGENCYID = @AGENCYID)
  AND (@CLINICID = '*' OR s.SERVICESITEID = @CLINICID)
  AND (@WICSTATUS = '*' OR s.WICSTATUS = @WICSTATUS)
GROUP BY s.AGENCYID, a.NAME, s.SERVICESITEID, ss.SERVICESITENAME, s.WICSTATUS, f.FOODINSTRUMENTTYPE
ORDER BY s.AGENCYID, s.SERVICESITEID, s.WICSTATUS, f.FOODINSTRUMENTTYPE;
