-- uspIncomeEligibility_Select: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The Income Eligibility report (044 IncomeEligibility, from 062 frmStateOfficeReportList through 061
-- frmIncomeEligibility): the participants (not terminated) by their household income of their latest income contact,
-- as a percent of the poverty line (the fiscal year's income limit for the household size, INCOMEELIGIBILITYAMOUNT,
-- being 185 percent of it): up to 100, 101-125, 126-175, 176-185, 186-250 and over 250 percent (P100 ... P250), for
-- each WIC status, by clinic (@REPORTBY 1), agency (2), the state (3) or all three (4). "*" in a filter takes every value; the proof
-- of income is that of one of the contact's income items.
-- Parameters: @WICSTATUS varchar(1), @INCOMEPROOF varchar(1), @RACEETHNICITY varchar(3), @REPORTBY int, @CLINICID varchar(3), @AGENCYID varchar(3)
SET NOCOUNT ON;
WITH incomes AS (
    SELECT m.AGENCYID, m.SERVICESITEID, m.WICSTATUS,
           ic.ANNUALAMOUNT * 185.0 / (SELECT e.ANNUALAMOUNT FROM INCOMEELIGIBILITYAMOUNT e WHERE e.HOUSEHOLDSIZE = ic.HOUSEHOLDSIZE
                                      ORDER BY e.FISCALYEAR DESC LIMIT 1) AS pct
    FROM MEMBER m
    JOIN INCOMECONTACT ic ON ic.STATEWICID = m.STATEWICID
     AND ic.SCREENDATE = (SELECT MAX(x.SCREENDATE) FROM INCOMECONTACT x WHERE x.STATEWICID = m.STATEWICID)
    WHERE IFNULL(m.TERMINATED, 'N') <> 'Y'
      AND (@AGENCYID = '*' OR m.AGENCYID = @AGENCYID) AND (@CLINICID = '*' OR m.SERVICESITEID = @CLINICID)
      AND (@WICSTATUS = '*' OR m.WICSTATUS = @WICSTATUS) AND (@RACEETHNICITY = '*' OR m.RACEETHNICITY = @RACEETHNICITY)
      AND (@INCOMEPROOF = '*' OR EXISTS (SELECT 1 FROM INCOMEITEM i WHERE i.STATEWICID = ic.STATEWICID
                                          AND i.SCREENDATE = ic.SCREENDATE AND i.PROOFOFINCOME = @INCOMEPROOF))),
     levels AS (SELECT 1 AS lvl UNION ALL SELECT 2 UNION ALL SELECT 3)
SELECT CASE WHEN l.lvl IN (1, 2) THEN n.AGENCYID END AS AgencyID, CASE WHEN l.lvl IN (1, 2) THEN a.NAME END AS Name,
       CASE WHEN l.lvl = 1 THEN n.SERVICESITEID END AS ClinicID, CASE WHEN l.lvl = 1 THEN s.SERVICESITENAME END AS ClinicName,
       n.WICSTATUS AS WICSTATUS, @RACEETHNICITY AS RACEETHNICITY, @INCOMEPROOF AS PROOFOFINCOME, w.Description AS DESCRIPTION,
       SUM(n.pct <= 100) AS P100, SUM(n.pct > 100 AND n.pct <= 125) AS P101, SUM(n.pct > 125 AND n.pct <= 175) AS P126,
       SUM(n.pct > 175 AND n.pct <= 185) AS P176, SUM(n.pct > 185 AND n.pct <= 250) AS P186, SUM(n.pct > 250) AS P250
FROM incomes n
JOIN levels l ON l.lvl = @REPORTBY OR @REPORTBY = 4
JOIN AGENCY a ON a.AGENCYID = n.AGENCYID
JOIN SERVICESITE s ON s.AGENCYID = n.AGENCYID AND s.SERVICESITEID = n.SERVICESITEID
LEFT JOIN WICSTATUS w ON w.WICSTATUS = n.WICSTATUS
GROUP BY 1, 2, 3, 4, n.WICSTATUS, w.Description
ORDER BY 1, 3, n.WICSTATUS;
