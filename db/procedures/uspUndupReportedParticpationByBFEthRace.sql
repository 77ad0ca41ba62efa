-- uspUndupReportedParticpationByBFEthRace: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from
-- this file. The Unduplicated Reported Participation - BF Amt and Ethnicity/Race report (055
-- UnduplicatedReportedParticipants.LoadData into dsUnduplicatedParticipantReportData.UndupParticipation, 062
-- UndupReportedPartInvoker): for each month of the year of @ReportingCYM (CCYYMM) up to that month, the participants
-- reported (a benefit set of the month holding an instrument not voided), each once a month, by the set's WIC status and
-- amount breastfed (infants and breastfeeding women; dictionary BFAMOUNT) and the member's ethnicity and race
-- (RACEETHNICITY). @ReportLevel 2 (state) gives statewide rows, 3 a grantee's, 4 an agency's, 1 and 5 a clinic's.
-- Filters: @GranteeID, @AgencyID, @ClinicIDs (a comma list of clinic ids); empty takes all.
-- Parameters: @ReportingCYM varchar(6), @ReportLevel int, @GranteeID varchar(3), @AgencyID varchar(3), @ClinicIDs varchar(2000)
SET NOCOUNT ON;
SELECT CASE WHEN @ReportLevel IN (2) THEN '' ELSE ISNULL(CAST(x.GRANTEEID AS varchar(11)), '') END AS GranteeID,
       CASE WHEN @ReportLevel IN (2) THEN '' ELSE ISNULL(gr.NAME, '') END AS GranteeName,
       CASE WHEN @ReportLevel IN (2, 3) THEN '' ELSE x.AGENCYID END AS AgencyID,
       CASE WHEN @ReportLevel IN (2, 3) THEN 'Statewide' ELSE a.NAME END AS AgencyName,
       CASE WHEN @ReportLevel IN (2, 3, 4) THEN '' ELSE x.SERVICESITEID END AS ServiceSiteID,
       CASE WHEN @ReportLevel IN (2, 3, 4) THEN '' ELSE s.SERVICESITENAME END AS ServiceSiteName,
       ISNULL(w.Description, x.WICSTATUS) || CASE WHEN b.DESCRIPTION IS NULL THEN '' ELSE ' - ' || b.DESCRIPTION END AS WICStatusDesc,
       x.RACEETHNICITY AS RaceEthnicityCd, re.ETHNICITYCD AS EthnicityCd, re.ETHNICITYDESCRIPTION AS EthnicityDesc,
       x.RACEETHNICITY AS RaceCd, re.RACEDESCRIPTION AS RaceDesc,
       CASE x.WICSTATUS WHEN 'P' THEN 1 WHEN 'B' THEN 2 WHEN 'N' THEN 3 WHEN 'I' THEN 4 ELSE 5 END + ISNULL(CAST(x.BF AS int), 0) / 10.0 AS SortGroup,
       COUNT(DISTINCT CASE WHEN x.MM = 1 THEN x.STATEWICID END) AS NumPartJanuary,
       COUNT(DISTINCT CASE WHEN x.MM = 2 THEN x.STATEWICID END) AS NumPartFebruary,
       COUNT(DISTINCT CASE WHEN x.MM = 3 THEN x.STATEWICID END) AS NumPartMarch,
       COUNT(DISTINCT CASE WHEN x.MM = 4 THEN x.STATEWICID END) AS NumPartApril,
       COUNT(DISTINCT CASE WHEN x.MM = 5 THEN x.STATEWICID END) AS NumPartMay,
       COUNT(DISTINCT CASE WHEN x.MM = 6 THEN x.STATEWICID END) AS NumPartJune,
       COUNT(DISTINCT CASE WHEN x.MM = 7 THEN x.STATEWICID END) AS NumPartJuly,
       COUNT(DISTINCT CASE WHEN x.MM = 8 THEN x.STATEWICID END) AS NumPartAugust,
       COUNT(DISTINCT CASE WHEN x.MM = 9 THEN x.STATEWICID END) AS NumPartSeptember,
       COUNT(DISTINCT CASE WHEN x.MM = 10 THEN x.STATEWICID END) AS NumPartOctober,
       COUNT(DISTINCT CASE WHEN x.MM = 11 THEN x.STATEWICID END) AS NumPartNovember,
       COUNT(DISTINCT CASE WHEN x.MM = 12 THEN x.STATEWICID END) AS NumPartDecember,
       'Reported' AS DataSource
FROM (SELECT fs.STATEWICID, fs.AGENCYID, fs.SERVICESITEID, fs.WICSTATUS, m.RACEETHNICITY,
             CASE WHEN fs.WICSTATUS IN ('I', 'B') THEN fs.AMOUNTBREASTFED END AS BF,
             CAST(fs.PARTICIPATIONDATE AS int) % 100 AS MM,
             (SELECT MIN(g.GRANTEEID) FROM GRANTEECLINIC g WHERE g.AGENCYID = fs.AGENCYID) AS GRANTEEID
      FROM FOODINSTRUMENTSET fs
      JOIN MEMBER m ON m.STATEWICID = fs.STATEWICID
      WHERE CAST(fs.PARTICIPATIONDATE AS int) BETWEEN (CAST(@ReportingCYM AS int) / 100) * 100 + 1 AND CAST(@ReportingCYM AS int)
        AND EXISTS (SELECT 1 FROM FOODINSTRUMENT f WHERE f.FOODINSTRUMENTSETID = fs.FOODINSTRUMENTSETID AND f.VOIDEDDATE IS NULL)
        AND (ISNULL(@AgencyID, '') = '' OR fs.AGENCYID = @AgencyID)
        AND (ISNULL(@ClinicIDs, '') = '' OR instr(',' || REPLACE(@ClinicIDs, ' ', '') || ',', ',' || fs.SERVICESITEID || ',') > 0)
        AND (ISNULL(@GranteeID, '') = '' OR EXISTS (SELECT 1 FROM GRANTEECLINIC g WHERE g.AGENCYID = fs.AGENCYID AND CAST(g.GRANTEEID AS varchar(11)) = @GranteeID))) x
LEFT JOIN GRANTEE gr ON gr.GRANTEEID = x.GRANTEEID
LEFT JOIN AGENCY a ON a.AGENCYID = x.AGENCYID
LEFT JOIN SERVICESITE s ON s.AGENCYID = x.AGENCYID AND s.SERVICESITEID = x.SERVICESITEID
LEFT JOIN WICSTATUS w ON w.WICSTATUS = x.WICSTATUS
LEFT JOIN REFERENCEDICTIONARY b ON b.CATEGORY = 'BFAMOUNT' AND b.EXTERNALID = x.BF
LEFT JOIN RACEETHNICITY re ON re.WICRACEETHNICITYCD = x.RACEETHNICITY
GROUP BY 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13
ORDER BY 1, 3, 5, 13, 8;
