-- uspWeightStatusBMIReportData: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The BMI report, weight status of women and children over 2 years by grantee and local agency (055
-- WeightStatusBMIReport.LoadBMI into dsWeightStatusBMIData.BMIData, from 062 frmStateOfficeReportList): the women (WIC
-- status P, B, N) and the children of 24 months or more (C) with a benefit set of the participation month @ReportingCYM
-- (CCYYMM), each by the body mass index of her or his latest measurement up to the month's end (ANTHROPCONTACT: 703 x
-- pounds / inches squared): women underweight below 18.5, normal below 25, overweight below 30, obese from 30; children
-- against the BMI-for-age percentiles of their sex (BMI, the reference row of the greatest age in months not above
-- theirs): underweight below the 5th, normal below the 85th, overweight below the 95th, obese from the 95th; unknown
-- without a measurement. Counts and percentages of each group's total, by grantee (GRANTEECLINIC; none where the agency
-- has no grantee) and agency.
-- Parameters: @ReportingCYM char(6)
SET NOCOUNT ON;
SELECT CAST(g.GRANTEEID AS varchar(10)) AS GranteeID, g.NAME AS GranteeName, x.AGENCYID AS AgencyID, a.NAME AS AgencyName,
       SUM(CASE WHEN x.KIND = 'W' AND x.CAT = 'U' THEN 1 ELSE 0 END) AS WomanUnknownNum,
       CAST(CASE WHEN SUM(CASE WHEN x.KIND = 'W' THEN 1 ELSE 0 END) = 0 THEN 0 ELSE ROUND(100.0 * SUM(CASE WHEN x.KIND = 'W' AND x.CAT = 'U' THEN 1 ELSE 0 END) / SUM(CASE WHEN x.KIND = 'W' THEN 1 ELSE 0 END), 2) END AS real) AS WomanUnknownPct,
       SUM(CASE WHEN x.KIND = 'W' AND x.CAT = '1' THEN 1 ELSE 0 END) AS WomanUnderweightNum,
       CAST(CASE WHEN SUM(CASE WHEN x.KIND = 'W' THEN 1 ELSE 0 END) = 0 THEN 0 ELSE ROUND(100.0 * SUM(CASE WHEN x.KIND = 'W' AND x.CAT = '1' THEN 1 ELSE 0 END) / SUM(CASE WHEN x.KIND = 'W' THEN 1 ELSE 0 END), 2) END AS real) AS WomanUnderweightPct,
       SUM(CASE WHEN x.KIND = 'W' AND x.CAT = '2' THEN 1 ELSE 0 END) AS WomanNormalNum,
       CAST(CASE WHEN SUM(CASE WHEN x.KIND = 'W' THEN 1 ELSE 0 END) = 0 THEN 0 ELSE ROUND(100.0 * SUM(CASE WHEN x.KIND = 'W' AND x.CAT = '2' THEN 1 ELSE 0 END) / SUM(CASE WHEN x.KIND = 'W' THEN 1 ELSE 0 END), 2) END AS real) AS WomanNormalPct,
       SUM(CASE WHEN x.KIND = 'W' AND x.CAT = '3' THEN 1 ELSE 0 END) AS WomanOverweightNum,
       CAST(CASE WHEN SUM(CASE WHEN x.KIND = 'W' THEN 1 ELSE 0 END) = 0 THEN 0 ELSE ROUND(100.0 * SUM(CASE WHEN x.KIND = 'W' AND x.CAT = '3' THEN 1 ELSE 0 END) / SUM(CASE WHEN x.KIND = 'W' THEN 1 ELSE 0 END), 2) END AS real) AS WomanOverweightPct,
       SUM(CASE WHEN x.KIND = 'W' AND x.CAT = '4' THEN 1 ELSE 0 END) AS WomanObeseNum,
       CAST(CASE WHEN SUM(CASE WHEN x.KIND = 'W' THEN 1 ELSE 0 END) = 0 THEN 0 ELSE ROUND(100.0 * SUM(CASE WHEN x.KIND = 'W' AND x.CAT = '4' THEN 1 ELSE 0 END) / SUM(CASE WHEN x.KIND = 'W' THEN 1 ELSE 0 END), 2) END AS real) AS WomanObesePct,
       SUM(CASE WHEN x.KIND = 'W' THEN 1 ELSE 0 END) AS WomanTotal,
       SUM(CASE WHEN x.KIND = 'C' AND x.CAT = 'U' THEN 1 ELSE 0 END) AS ChildUnknownNum,
       CAST(CASE WHEN SUM(CASE WHEN x.KIND = 'C' THEN 1 ELSE 0 END) = 0 THEN 0 ELSE ROUND(100.0 * SUM(CASE WHEN x.KIND = 'C' AND x.CAT = 'U' THEN 1 ELSE 0 END) / SUM(CASE WHEN x.KIND = 'C' THEN 1 ELSE 0 END), 2) END AS real) AS ChildUnknownPct,
       SUM(CASE WHEN x.KIND = 'C' AND x.CAT = '1' THEN 1 ELSE 0 END) AS ChildUnderweightNum,
       CAST(CASE WHEN SUM(CASE WHEN x.KIND = 'C' THEN 1 ELSE 0 END) = 0 THEN 0 ELSE ROUND(100.0 * SUM(CASE WHEN x.KIND = 'C' AND x.CAT = '1' THEN 1 ELSE 0 END) / SUM(CASE WHEN x.KIND = 'C' THEN 1 ELSE 0 END), 2) END AS real) AS ChildUnderweightPct,
       SUM(CASE WHEN x.KIND = 'C' AND x.CAT = '2' THEN 1 ELSE 0 END) AS ChildNormalNum,
       CAST(CASE WHEN SUM(CASE WHEN x.KIND = 'C' THEN 1 ELSE 0 END) = 0 THEN 0 ELSE ROUND(100.0 * SUM(CASE WHEN x.KIND = 'C' AND x.CAT = '2' THEN 1 ELSE 0 END) / SUM(CASE WHEN x.KIND = 'C' THEN 1 ELSE 0 END), 2) END AS real) AS ChildNormalPct,
       SUM(CASE WHEN x.KIND = 'C' AND x.CAT = '3' THEN 1 ELSE 0 END) AS ChildOverweightNum,
       CAST(CASE WHEN SUM(CASE WHEN x.KIND = 'C' THEN 1 ELSE 0 END) = 0 THEN 0 ELSE ROUND(100.0 * SUM(CASE WHEN x.KIND = 'C' AND x.CAT = '3' THEN 1 ELSE 0 END) / SUM(CASE WHEN x.KIND = 'C' THEN 1 ELSE 0 END), 2) END AS real) AS ChildOverweightPct,
       SUM(CASE WHEN x.KIND = 'C' AND x.CAT = '4' THEN 1 ELSE 0 END) AS ChildObeseNum,
       CAST(CASE WHEN SUM(CASE WHEN x.KIND = 'C' THEN 1 ELSE 0 END) = 0 THEN 0 ELSE ROUND(100.0 * SUM(CASE WHEN x.KIND = 'C' AND x.CAT = '4' THEN 1 ELSE 0 END) / SUM(CASE WHEN x.KIND = 'C' THEN 1 ELSE 0 END), 2) END AS real) AS ChildObesePct,
       SUM(CASE WHEN x.KIND = 'C' THEN 1 ELSE 0 END) AS ChildTotal
FROM (SELECT p.AGENCYID, p.KIND,
             CASE WHEN p.BMI IS NULL THEN 'U'
                  WHEN p.KIND = 'W' THEN CASE WHEN p.BMI < 18.5 THEN '1' WHEN p.BMI < 25 THEN '2' WHEN p.BMI < 30 THEN '3' ELSE '4' END
                  ELSE (SELECT CASE WHEN b.C5 IS NULL THEN 'U' WHEN p.BMI < b.C5 THEN '1' WHEN p.BMI < b.C85 THEN '2' WHEN p.BMI < b.C95 THEN '3' ELSE '4' END
                        FROM BMI b WHERE b.Sex = p.SEX AND b.Agemos = (SELECT MAX(b2.Agemos) FROM BMI b2 WHERE b2.Sex = p.SEX AND b2.Agemos <= p.AGEMOS)) END AS CAT
      FROM (SELECT s.AGENCYID, s.STATEWICID, CASE WHEN s.WICSTATUS = 'C' THEN 'C' ELSE 'W' END AS KIND,
                   CASE WHEN m.GENDER = 'M' THEN 1 ELSE 2 END AS SEX,
                   DATEDIFF(month, m.DATEOFBIRTH, date(substr(@ReportingCYM, 1, 4) || '-' || substr(@ReportingCYM, 5, 2) || '-01', '+1 months', '-1 day')) AS AGEMOS,
                   (SELECT 703.0 * (ac.WEIGHTPOUNDS + IFNULL(ac.WEIGHTOUNCES, 0) / 16.0)
                           / ((ac.LENGTHINCHES + IFNULL(ac.LENGTHEIGHTHS, 0) / 8.0) * (ac.LENGTHINCHES + IFNULL(ac.LENGTHEIGHTHS, 0) / 8.0))
                    FROM ANTHROPCONTACT ac
                    WHERE ac.STATEWICID = s.STATEWICID AND ac.LENGTHINCHES > 0 AND ac.WEIGHTPOUNDS IS NOT NULL
                      AND strftime('%Y%m', ac.MEASUREMENTDATE) <= @ReportingCYM
                    ORDER BY ac.MEASUREMENTDATE DESC LIMIT 1) AS BMI
            FROM (SELECT DISTINCT fs.AGENCYID, fs.STATEWICID, fs.WICSTATUS FROM FOODINSTRUMENTSET fs
                  WHERE CAST(fs.PARTICIPATIONDATE AS varchar(6)) = @ReportingCYM AND fs.WICSTATUS IN ('P', 'B', 'N', 'C')) s
            JOIN MEMBER m ON m.STATEWICID = s.STATEWICID) p
      WHERE p.KIND = 'W' OR p.AGEMOS >= 24) x
LEFT JOIN AGENCY a ON a.AGENCYID = x.AGENCYID
LEFT JOIN GRANTEECLINIC gc ON gc.AGENCYID = x.AGENCYID
LEFT JOIN GRANTEE g ON g.GRANTEEID = gc.GRANTEEID
GROUP BY g.GRANTEEID, g.NAME, x.AGENCYID, a.NAME
ORDER BY g.GRANTEEID, x.AGENCYID;
