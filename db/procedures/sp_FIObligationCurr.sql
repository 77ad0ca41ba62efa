-- sp_FIObligationCurr: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Run by 049 FoodObligationsExpenditures.GetReportData (FinancialManagement's Food Obligations and Expenditures
-- report) with the month (yyyymm), the level (C a clinic, A an agency, S the state, X all three) and the agency and clinic
-- chosen: the program's (PROGRAMCODE 0) food instruments of the sets of that participation month in agencies not hidden,
-- a row a location, WIC status and food instrument type (clinic rows, then the agency's, then the state total, as the
-- sort key orders them), amounts at the instruments' obligation amount. Dates are whole days of the months named.
-- The current month: issued, and redeemed (paid) and deobligated (paid or voided) within the month.
-- Parameters: @SelectedYYYYMM varchar(6), @Level varchar(1), @AgencyID varchar(3), @ServiceSiteID varchar(3)
SET NOCOUNT ON;
DECLARE @MonthStart datetime, @NextStart datetime, @AfterNextStart datetime, @ThirdStart datetime;
SET @MonthStart = CONVERT(datetime, @SelectedYYYYMM + '01', 112);
SET @NextStart = DATEADD(month, 1, @MonthStart);
SET @AfterNextStart = DATEADD(month, 2, @MonthStart);
SET @ThirdStart = DATEADD(month, 3, @MonthStart);
SELECT FIS.AGENCYID AS AgencyID, FIS.SERVICESITEID AS ServiceSiteID,
       FIS.AGENCYID + ' - ' + A.NAME + '-' + FIS.SERVICESITEID + ' - ' + S.SERVICESITENAME AS RptLocation,
       FIS.PARTICIPATIONDATE AS ParticipationDate, ISNULL(FIS.WICSTATUS, 'U') AS WICStatus,
       ISNULL(FI.FOODINSTRUMENTTYPE, '') AS FoodInstrumentType,
       COUNT(*) AS CountFIIssued,
       SUM(ISNULL(FI.OBLIGATIONAMT, 0)) AS SumObligationAmt,
       SUM(CASE WHEN FI.PAIDDATE >= @MonthStart AND FI.PAIDDATE < @NextStart THEN 1 ELSE 0 END) AS CountFIRedeemed,
       SUM(CASE WHEN FI.PAIDDATE >= @MonthStart AND FI.PAIDDATE < @NextStart THEN ISNULL(FI.OBLIGATIONAMT, 0) ELSE 0 END) AS SumRedeemedAmt,
       SUM(CASE WHEN (FI.PAIDDATE >= @MonthStart AND FI.PAIDDATE < @NextStart OR FI.VOIDEDDATE >= @MonthStart AND FI.VOIDEDDATE < @NextStart) THEN 1 ELSE 0 END) AS CountFIDeobligated,
       SUM(CASE WHEN (FI.PAIDDATE >= @MonthStart AND FI.PAIDDATE < @NextStart OR FI.VOIDEDDATE >= @MonthStart AND FI.VOIDEDDATE < @NextStart) THEN ISNULL(FI.OBLIGATIONAMT, 0) ELSE 0 END) AS SumDeobligatedAmt,
       'Agency ' + FIS.AGENCYID + ' - ' + 'Clinic ' + FIS.SERVICESITEID + ' - ' +
       CASE ISNULL(FIS.WICSTATUS, 'U') WHEN 'U' THEN '1' WHEN 'P' THEN '2' WHEN 'B' THEN '3' WHEN 'N' THEN '4'
            WHEN 'I' THEN '5' WHEN 'C' THEN '6' END AS WICStatusSortOrder
FROM FOODINSTRUMENTSET FIS
JOIN FOODINSTRUMENT FI ON FIS.FOODINSTRUMENTSETID = FI.FOODINSTRUMENTSETID
JOIN AGENCY A ON FIS.AGENCYID = A.AGENCYID
JOIN SERVICESITE S ON FIS.SERVICESITEID = S.SERVICESITEID AND FIS.AGENCYID = S.AGENCYID
WHERE @Level IN ('C', 'X') AND FI.PROGRAMCODE = '0' AND FIS.PARTICIPATIONDATE = @SelectedYYYYMM AND A.HIDDENAGENCY = 'N'
  AND (@Level = 'X' OR (FIS.AGENCYID = @AgencyID AND FIS.SERVICESITEID = @ServiceSiteID))
GROUP BY FIS.AGENCYID, A.NAME, FIS.SERVICESITEID, S.SERVICESITENAME, FIS.PARTICIPATIONDATE, ISNULL(FIS.WICSTATUS, 'U'), ISNULL(FI.FOODINSTRUMENTTYPE, '')
UNION ALL
SELECT FIS.AGENCYID, '00', FIS.AGENCYID + ' - ' + A.NAME,
       FIS.PARTICIPATIONDATE, ISNULL(FIS.WICSTATUS, 'U'), ISNULL(FI.FOODINSTRUMENTTYPE, ''),
       COUNT(*) AS CountFIIssued,
       SUM(ISNULL(FI.OBLIGATIONAMT, 0)) AS SumObligationAmt,
       SUM(CASE WHEN FI.PAIDDATE >= @MonthStart AND FI.PAIDDATE < @NextStart THEN 1 ELSE 0 END) AS CountFIRedeemed,
       SUM(CASE WHEN FI.PAIDDATE >= @MonthStart AND FI.PAIDDATE < @NextStart THEN ISNULL(FI.OBLIGATIONAMT, 0) ELSE 0 END) AS SumRedeemedAmt,
       SUM(CASE WHEN (FI.PAIDDATE >= @MonthStart AND FI.PAIDDATE < @NextStart OR FI.VOIDEDDATE >= @MonthStart AND FI.VOIDEDDATE < @NextStart) THEN 1 ELSE 0 END) AS CountFIDeobligated,
       SUM(CASE WHEN (FI.PAIDDATE >= @MonthStart AND FI.PAIDDATE < @NextStart OR FI.VOIDEDDATE >= @MonthStart AND FI.VOIDEDDATE < @NextStart) THEN ISNULL(FI.OBLIGATIONAMT, 0) ELSE 0 END) AS SumDeobligatedAmt,
       'Agency ' + FIS.AGENCYID + ' - ' + 'Clinic ' + 'ZZZ' + ' - ' +
       CASE ISNULL(FIS.WICSTATUS, 'U') WHEN 'U' THEN '1' WHEN 'P' THEN '2' WHEN 'B' THEN '3' WHEN 'N' THEN '4'
            WHEN 'I' THEN '5' WHEN 'C' THEN '6' END AS WICStatusSortOrder
FROM FOODINSTRUMENTSET FIS
JOIN FOODINSTRUMENT FI ON FIS.FOODINSTRUMENTSETID = FI.FOODINSTRUMENTSETID
JOIN AGENCY A ON FIS.AGENCYID = A.AGENCYID
WHERE @Level IN ('A', 'X') AND FI.PROGRAMCODE = '0' AND FIS.PARTICIPATIONDATE = @SelectedYYYYMM AND A.HIDDENAGENCY = 'N'
  AND (@Level = 'X' OR FIS.AGENCYID = @AgencyID)
GROUP BY FIS.AGENCYID, A.NAME, FIS.PARTICIPATIONDATE, ISNULL(FIS.WICSTATUS, 'U'), ISNULL(FI.FOODINSTRUMENTTYPE, '')
UNION ALL
SELECT '00', '00', 'State Total',
       FIS.PARTICIPATIONDATE, ISNULL(FIS.WICSTATUS, 'U'), ISNULL(FI.FOODINSTRUMENTTYPE, ''),
       COUNT(*) AS CountFIIssued,
       SUM(ISNULL(FI.OBLIGATIONAMT, 0)) AS SumObligationAmt,
       SUM(CASE WHEN FI.PAIDDATE >= @MonthStart AND FI.PAIDDATE < @NextStart THEN 1 ELSE 0 END) AS CountFIRedeemed,
       SUM(CASE WHEN FI.PAIDDATE >= @MonthStart AND FI.PAIDDATE < @NextStart THEN ISNULL(FI.OBLIGATIONAMT, 0) ELSE 0 END) AS SumRedeemedAmt,
       SUM(CASE WHEN (FI.PAIDDATE >= @MonthStart AND FI.PAIDDATE < @NextStart OR FI.VOIDEDDATE >= @MonthStart AND FI.VOIDEDDATE < @NextStart) THEN 1 ELSE 0 END) AS CountFIDeobligated,
       SUM(CASE WHEN (FI.PAIDDATE >= @MonthStart AND FI.PAIDDATE < @NextStart OR FI.VOIDEDDATE >= @MonthStart AND FI.VOIDEDDATE < @NextStart) THEN ISNULL(FI.OBLIGATIONAMT, 0) ELSE 0 END) AS SumDeobligatedAmt,
       'Agency ' + 'ZZZ' + ' - ' + 'Clinic ' + 'ZZZ' + ' - ' +
       CASE ISNULL(FIS.WICSTATUS, 'U') WHEN 'U' THEN '1' WHEN 'P' THEN '2' WHEN 'B' THEN '3' WHEN 'N' THEN '4'
            WHEN 'I' THEN '5' WHEN 'C' THEN '6' END AS WICStatusSortOrder
FROM FOODINSTRUMENTSET FIS
JOIN FOODINSTRUMENT FI ON FIS.FOODINSTRUMENTSETID = FI.FOODINSTRUMENTSETID
JOIN AGENCY A ON FIS.AGENCYID = A.AGENCYID
WHERE @Level IN ('S', 'X') AND FI.PROGRAMCODE = '0' AND FIS.PARTICIPATIONDATE = @SelectedYYYYMM AND A.HIDDENAGENCY = 'N'
GROUP BY FIS.PARTICIPATIONDATE, ISNULL(FIS.WICSTATUS, 'U'), ISNULL(FI.FOODINSTRUMENTTYPE, '')
ORDER BY WICStatusSortOrder, FoodInstrumentType;
