-- uspGetBankReconciliationControlReportData: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs
-- from this file.
-- The Bank Reconciliation Control report (050 BankReconciliation.LoadData into
-- dsBankReconciliationControl.BankReconciliationControl, from 062 frmStateOfficeReportList): for each day from
-- @FromDate through @ToDate with activity (or, @AsSummary 'Y', one row for the whole range, dated @ToDate): the food
-- instruments paid that day and not rejected (FOODINSTRUMENT PAIDDATE, PAIDAMT), those rejected that day
-- (FOODINSTRUMENTREJECTION, at their presented amount), the bank file's items no instrument took (BANKEXCEPTIONS: paid
-- ones, PAIDIND 'Y', by PAIDDATE; rejected ones by REJECTIONDATE), and the bank's totals, matched items and exceptions
-- together; each a total and a count.
-- Parameters: @FromDate date, @ToDate date, @AsSummary char(1)
SET NOCOUNT ON;
SELECT CASE WHEN @AsSummary = 'Y' THEN date(@ToDate) ELSE e.D END AS ForDate,
       IFNULL(SUM(e.PT), 0) AS PaidTotal, IFNULL(SUM(e.PC), 0) AS PaidCount,
       IFNULL(SUM(e.RT), 0) AS RejectedTotal, IFNULL(SUM(e.RC), 0) AS RejectedCount,
       IFNULL(SUM(e.XPT), 0) AS PaidExceptionTotal, IFNULL(SUM(e.XPC), 0) AS PaidExceptionCount,
       IFNULL(SUM(e.XRT), 0) AS RejectedExceptionTotal, IFNULL(SUM(e.XRC), 0) AS RejectedExceptionCount,
       IFNULL(SUM(e.PT), 0) + IFNULL(SUM(e.XPT), 0) AS BankPaidTotal, IFNULL(SUM(e.PC), 0) + IFNULL(SUM(e.XPC), 0) AS BankPaidCount,
       IFNULL(SUM(e.RT), 0) + IFNULL(SUM(e.XRT), 0) AS BankRejectedTotal, IFNULL(SUM(e.RC), 0) + IFNULL(SUM(e.XRC), 0) AS BankRejectedCount
FROM (SELECT date(f.PAIDDATE) AS D, f.PAIDAMT AS PT, 1 AS PC, 0 AS RT, 0 AS RC, 0 AS XPT, 0 AS XPC, 0 AS XRT, 0 AS XRC
      FROM FOODINSTRUMENT f WHERE f.PAIDDATE IS NOT NULL AND IFNULL(f.REJECTED, 'N') <> 'Y'
      UNION ALL
      SELECT date(r.REJECTIONDATE), 0, 0, IFNULL(f.PRESENTMENTAMT, 0), 1, 0, 0, 0, 0
      FROM FOODINSTRUMENTREJECTION r JOIN FOODINSTRUMENT f ON f.FOODINSTRUMENTID = r.FOODINSTRUMENTID
      UNION ALL
      SELECT date(b.PAIDDATE), 0, 0, 0, 0, IFNULL(b.PAIDAMT, 0), 1, 0, 0 FROM BANKEXCEPTIONS b WHERE b.PAIDIND = 'Y'
      UNION ALL
      SELECT date(b.REJECTIONDATE), 0, 0, 0, 0, 0, 0, IFNULL(b.PRESENTMENTAMT, 0), 1 FROM BANKEXCEPTIONS b WHERE b.REJECTIONDATE IS NOT NULL) e
WHERE e.D BETWEEN date(@FromDate) AND date(@ToDate)
GROUP BY CASE WHEN @AsSummary = 'Y' THEN date(@ToDate) ELSE e.D END
ORDER BY 1;
