-- uspComPrenatalPostpartumCert_Select: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The Comparison of Prenatal and Postpartum Certifications report (044 CompPrenatalPostpartumCert into
-- dsComPrenatalPostpartumCert.ComPrenatalPostpartumCert, from 062 frmStateOfficeReportList): by agency and clinic, the
-- postpartum certifications (CERTCONTACT of WIC status 'B' breastfeeding or 'N' not breastfeeding) begun in the months
-- @STARTDATE through @ENDDATE (CCYYMM), split by whether the woman was on WIC during the pregnancy (her postpartum
-- period's ONWICDURINGPREGNANCY 'Y'), each count with its percentage of the clinic's total. @AGENCYID '*' takes every
-- agency (@REPORTBY 1 the user's agency, 3 all agencies: the report groups; 2 statewide: one row of the state's totals,
-- agency 'ZZZ').
-- Parameters: @REPORTBY int, @AGENCYID varchar(3), @STARTDATE varchar(6), @ENDDATE varchar(6)
SET NOCOUNT ON;
SELECT x.AgencyID, x.Name, x.ClinicID, x.ClinicName, COUNT(*) AS TOTAL,
       SUM(x.NW) AS NBF_WIC, CAST(ROUND(100.0 * SUM(x.NW) / COUNT(*), 2) AS decimal(18,2)) AS NBF_WICPct,
       SUM(x.NN) AS NBF_NonWIC, CAST(ROUND(100.0 * SUM(x.NN) / COUNT(*), 2) AS decimal(18,2)) AS NBF_NonWICPct,
       SUM(x.BW) AS BF_WIC, CAST(ROUND(100.0 * SUM(x.BW) / COUNT(*), 2) AS decimal(18,2)) AS BF_WICPct,
       SUM(x.BN) AS BF_NonWIC, CAST(ROUND(100.0 * SUM(x.BN) / COUNT(*), 2) AS decimal(18,2)) AS BF_NonWICPct,
       SUM(x.NW + x.BW) AS WicTotal, CAST(ROUND(100.0 * SUM(x.NW + x.BW) / COUNT(*), 2) AS decimal(18,2)) AS WICTotalPct,
       SUM(x.NN + x.BN) AS NonWicTotal, CAST(ROUND(100.0 * SUM(x.NN + x.BN) / COUNT(*), 2) AS decimal(18,2)) AS NonWicTotalPct
FROM (SELECT CASE WHEN @REPORTBY = 2 THEN 'ZZZ' ELSE c.AGENCYID END AS AgencyID, CASE WHEN @REPORTBY = 2 THEN 'State' ELSE a.NAME END AS Name,
             CASE WHEN @REPORTBY = 2 THEN '' ELSE c.SERVICESITEID END AS ClinicID, CASE WHEN @REPORTBY = 2 THEN '' ELSE s.SERVICESITENAME END AS ClinicName,
             CASE WHEN c.CERTWICSTATUS = 'N' AND p.ONWICDURINGPREGNANCY = 'Y' THEN 1 ELSE 0 END AS NW,
             CASE WHEN c.CERTWICSTATUS = 'N' AND IFNULL(p.ONWICDURINGPREGNANCY, 'N') <> 'Y' THEN 1 ELSE 0 END AS NN,
             CASE WHEN c.CERTWICSTATUS = 'B' AND p.ONWICDURINGPREGNANCY = 'Y' THEN 1 ELSE 0 END AS BW,
             CASE WHEN c.CERTWICSTATUS = 'B' AND IFNULL(p.ONWICDURINGPREGNANCY, 'N') <> 'Y' THEN 1 ELSE 0 END AS BN
      FROM CERTCONTACT c
      LEFT JOIN POSTPARTUM p ON p.POSTPARTUMID = c.POSTPARTUMID
      LEFT JOIN AGENCY a ON a.AGENCYID = c.AGENCYID
      LEFT JOIN SERVICESITE s ON s.AGENCYID = c.AGENCYID AND s.SERVICESITEID = c.SERVICESITEID
      WHERE c.CERTWICSTATUS IN ('B', 'N')
        AND strftime('%Y%m', c.CERTSTARTDATE) BETWEEN @STARTDATE AND @ENDDATE
        AND (@AGENCYID = '*' OR c.AGENCYID = @AGENCYID)) x
GROUP BY x.AgencyID, x.Name, x.ClinicID, x.ClinicName
ORDER BY x.AgencyID, x.ClinicID;
