-- uspReportGetNutritionalRiskFactorsAtCertificationByCategory: a stored procedure that the SQL Server stand-in
-- (stubs/SqlServer) runs from this file. The Nutritional Risk Factors at Certification by Category report (044
-- CaseLoadManager.LoadNutritionalRiskFactorAtCertByCat into dsNutritionalRiskFactorAtCertByCat, 062
-- RiskFactorCertificationsByCategoryInvoker): the certifications begun in the quarter ending with month @pMonth of
-- @pYear, of the category @pWicStatusIDs ('I' infants, 'C' children, else the women: pregnant, breastfeeding and not
-- breastfeeding), a row for each risk factor assigned (RISKFACTOR) at each agency: the certifications by WIC status (the
-- children by age at certification, 1 to 3 and 3 to 5) and by race and ethnicity (RACEETHNICITY of the member; Hispanic
-- by ethnicity, the others by race, more than one race or none as OTHER). @pReportBy 1 (state) gives one statewide row a
-- risk factor, 0 the agencies of the comma list @pAgencyIds, 3 every agency.
-- Parameters: @pAgencyIds varchar(8000), @pWicStatusIDs varchar(20), @pYear int, @pMonth int, @pReportBy int
SET NOCOUNT ON;
DECLARE @last datetime;
DECLARE @first datetime;
SET @last = DATEADD(month, 1, CAST(CAST(@pYear AS varchar(4)) || '-' || substr('0' || CAST(@pMonth AS varchar(2)), -2) || '-01' AS datetime));
SET @first = DATEADD(month, -3, @last);
SELECT CASE WHEN @pReportBy = 1 THEN '' ELSE x.AGENCYID END AS AgencyId,
       CASE WHEN @pReportBy = 1 THEN 'Statewide' ELSE a.NAME END AS AgencyName,
       x.RISKFACTORID,
       SUM(CASE WHEN x.WICSTATUS = 'P' THEN 1 ELSE 0 END) AS PREGNANT,
       SUM(CASE WHEN x.WICSTATUS = 'N' THEN 1 ELSE 0 END) AS NonBREASTFEEDING,
       SUM(CASE WHEN x.WICSTATUS = 'B' THEN 1 ELSE 0 END) AS BREASTFEEDING,
       SUM(CASE WHEN x.WICSTATUS = 'I' THEN 1 ELSE 0 END) AS INFANTS,
       SUM(CASE WHEN x.WICSTATUS = 'C' AND x.AGEMONTHS < 36 THEN 1 ELSE 0 END) AS onethree,
       SUM(CASE WHEN x.WICSTATUS = 'C' AND x.AGEMONTHS >= 36 THEN 1 ELSE 0 END) AS threefive,
       SUM(CASE WHEN x.HISP = 0 AND x.RACES = 1 AND x.RACE2CD = 'Y' THEN 1 ELSE 0 END) AS ASIANCount,
       SUM(x.HISP) AS HispanicCount,
       SUM(CASE WHEN x.HISP = 0 AND x.RACES = 1 AND x.RACE3CD = 'Y' THEN 1 ELSE 0 END) AS BlackCount,
       SUM(CASE WHEN x.HISP = 0 AND x.RACES = 1 AND x.RACE5CD = 'Y' THEN 1 ELSE 0 END) AS WhiteCount,
       SUM(CASE WHEN x.HISP = 0 AND (x.RACES <> 1 OR x.RACE4CD = 'Y') THEN 1 ELSE 0 END) AS OTHER,
       SUM(CASE WHEN x.HISP = 0 AND x.RACES = 1 AND x.RACE1CD = 'Y' THEN 1 ELSE 0 END) AS IndianCount
FROM (SELECT c.AGENCYID, r.RISKFACTORID, c.CERTWICSTATUS AS WICSTATUS, DATEDIFF(month, m.DATEOFBIRTH, c.CERTSTARTDATE) AS AGEMONTHS,
             CASE WHEN re.ETHNICITYCD = '1' THEN 1 ELSE 0 END AS HISP, re.RACE1CD, re.RACE2CD, re.RACE3CD, re.RACE4CD, re.RACE5CD,
             (CASE WHEN re.RACE1CD = 'Y' THEN 1 ELSE 0 END) + (CASE WHEN re.RACE2CD = 'Y' THEN 1 ELSE 0 END)
             + (CASE WHEN re.RACE3CD = 'Y' THEN 1 ELSE 0 END) + (CASE WHEN re.RACE4CD = 'Y' THEN 1 ELSE 0 END)
             + (CASE WHEN re.RACE5CD = 'Y' THEN 1 ELSE 0 END) AS RACES
      FROM CERTCONTACT c
      JOIN RISKFACTOR r ON r.CERTIFICATIONID = c.CERTIFICATIONID
      JOIN MEMBER m ON m.STATEWICID = c.STATEWICID
      LEFT JOIN RACEETHNICITY re ON re.WICRACEETHNICITYCD = m.RACEETHNICITY
      WHERE c.CERTSTARTDATE >= @first AND c.CERTSTARTDATE < @last
        AND (c.CERTWICSTATUS = @pWicStatusIDs
             OR (ISNULL(@pWicStatusIDs, '') NOT IN ('I', 'C') AND c.CERTWICSTATUS IN ('P', 'B', 'N')))
        AND (@pReportBy <> 0 OR ISNULL(@pAgencyIds, '') = '' OR instr(',' || @pAgencyIds || ',', ',' || c.AGENCYID || ',') > 0)) x
LEFT JOIN AGENCY a ON a.AGENCYID = x.AGENCYID
GROUP BY CASE WHEN @pReportBy = 1 THEN '' ELSE x.AGENCYID END, CASE WHEN @pReportBy = 1 THEN 'Statewide' ELSE a.NAME END, x.RISKFACTORID
ORDER BY 1, x.RISKFACTORID;
