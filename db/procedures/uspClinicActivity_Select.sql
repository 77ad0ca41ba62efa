-- uspClinicActivity_Select: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The Clinic Activity report (044 ClinicActivity, from 062 frmStateOfficeReportList), its ClinicActivity table: for
-- each clinic, a row a measure (FLAG, in the report's order: F food benefits issued, N new and S subsequent
-- certifications, E education contacts, T terminations, TI transfers in, TO transfers out, A actual participation:
-- V_CLINIC_ACTIVITY's counts) with its count in each month of the fiscal year from @FiscalYearStartCYM to
-- @ReportStopCYM (CCYYMM), 0 where there is none.
-- Parameters: @FiscalYearStartCYM varchar(6), @ReportStopCYM varchar(6), @FiscalYearStartDATE date, @ReportStopDATE date
SET NOCOUNT ON;
SELECT x.AGENCYID AS AGENCYID, x.NAME AS NAME, x.SERVICESITEID AS SERVICESITEID, x.SERVICESITENAME AS SERVICESITENAME,
       SUM(CASE WHEN x.CYM % 100 = 10 THEN x.CNT ELSE 0 END) AS OCT,
       SUM(CASE WHEN x.CYM % 100 = 11 THEN x.CNT ELSE 0 END) AS NOV,
       SUM(CASE WHEN x.CYM % 100 = 12 THEN x.CNT ELSE 0 END) AS DECC,
       SUM(CASE WHEN x.CYM % 100 = 1 THEN x.CNT ELSE 0 END) AS JAN,
       SUM(CASE WHEN x.CYM % 100 = 2 THEN x.CNT ELSE 0 END) AS FEB,
       SUM(CASE WHEN x.CYM % 100 = 3 THEN x.CNT ELSE 0 END) AS MAR,
       SUM(CASE WHEN x.CYM % 100 = 4 THEN x.CNT ELSE 0 END) AS APRIL,
       SUM(CASE WHEN x.CYM % 100 = 5 THEN x.CNT ELSE 0 END) AS MAY,
       SUM(CASE WHEN x.CYM % 100 = 6 THEN x.CNT ELSE 0 END) AS JUN,
       SUM(CASE WHEN x.CYM % 100 = 7 THEN x.CNT ELSE 0 END) AS JULY,
       SUM(CASE WHEN x.CYM % 100 = 8 THEN x.CNT ELSE 0 END) AS AUG,
       SUM(CASE WHEN x.CYM % 100 = 9 THEN x.CNT ELSE 0 END) AS SEP,
       x.FLAG AS FLAG
FROM (SELECT s.AGENCYID, a.NAME, s.SERVICESITEID, s.SERVICESITENAME, f.SORTORDER, f.FLAG, v.CYM,
             CASE f.FLAG WHEN 'F' THEN v.FOODBENEFITCNT WHEN 'N' THEN v.NEWCERTCNT WHEN 'S' THEN v.SUBCERTCNT WHEN 'E' THEN v.EDUCNT
                  WHEN 'T' THEN v.TERMCNT WHEN 'TI' THEN v.TRANFERINCNT WHEN 'TO' THEN v.TRANFEROUTCNT ELSE v.ACTUALPARTCNT END AS CNT
      FROM SERVICESITE s
      JOIN AGENCY a ON a.AGENCYID = s.AGENCYID
      CROSS JOIN (SELECT 1 AS SORTORDER, 'F' AS FLAG UNION ALL SELECT 2, 'N' UNION ALL SELECT 3, 'S' UNION ALL SELECT 4, 'E'
                  UNION ALL SELECT 5, 'T' UNION ALL SELECT 6, 'TI' UNION ALL SELECT 7, 'TO' UNION ALL SELECT 8, 'A') f
      LEFT JOIN V_CLINIC_ACTIVITY v ON v.AGENCYID = s.AGENCYID AND v.SERVICESITEID = s.SERVICESITEID
            AND v.CYM >= CAST(@FiscalYearStartCYM AS INTEGER) AND v.CYM <= CAST(@ReportStopCYM AS INTEGER)) x
GROUP BY x.AGENCYID, x.NAME, x.SERVICESITEID, x.SERVICESITENAME, x.SORTORDER, x.FLAG
ORDER BY x.AGENCYID, x.SERVICESITEID, x.SORTORDER;
