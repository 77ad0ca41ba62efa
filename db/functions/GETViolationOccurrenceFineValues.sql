-- GETViolationOccurrenceFineValues: a scalar function that the SQL Server stand-in (stubs/SqlServer) puts in place of
-- each call dbo.GETViolationOccurrenceFineValues(vendorId, violationId), from this file. A violation's occurrence
-- among the vendor's violations of its class (those occurred before it, and it) with the ordinal's two letters, a
-- comma and the class's fine for that occurrence (the third's from the third on; blank when the class has none):
-- '2nd,150.00'. 059 VendorManager.GetViolationsAssociatedMonitoringEvents reads it as OCCURRENCE and FINE, which 064
-- frmFine parts at the comma.
-- Parameters: @VendorID, @ViolationID
(SELECT CAST(n.OCC AS varchar(10))
        + CASE WHEN n.OCC % 100 IN (11, 12, 13) THEN 'th' WHEN n.OCC % 10 = 1 THEN 'st' WHEN n.OCC % 10 = 2 THEN 'nd' WHEN n.OCC % 10 = 3 THEN 'rd' ELSE 'th' END
        + ',' + COALESCE(CAST(CASE n.OCC WHEN 1 THEN vc.FIRSTOCCURRENCEFINEAMOUNT WHEN 2 THEN vc.SECONDOCCURRENCEFINEAMOUNT ELSE vc.THIRDOCCURRENCEFINEAMOUNT END AS varchar(20)), '')
 FROM (SELECT vt.CLASSIFICATION AS CLASS,
              (SELECT COUNT(*) FROM VIOLATION o JOIN VIOLATIONTYPE ot ON ot.CATEGORY = o.CATEGORY AND ot.VIOLATIONTYPEID = o.VIOLATIONTYPEID
               WHERE o.VENDORID = @VendorID AND ot.CLASSIFICATION = vt.CLASSIFICATION
                 AND (o.OCCURREDDATE < v.OCCURREDDATE OR (o.OCCURREDDATE = v.OCCURREDDATE AND o.VIOLATIONID <= v.VIOLATIONID))) AS OCC
       FROM VIOLATION v JOIN VIOLATIONTYPE vt ON vt.CATEGORY = v.CATEGORY AND vt.VIOLATIONTYPEID = v.VIOLATIONTYPEID
       WHERE v.VIOLATIONID = @ViolationID) n
 LEFT JOIN VIOLATIONCLASSIFICATION vc ON vc.VIOLATIONCLASSIFICATION = n.CLASS)
