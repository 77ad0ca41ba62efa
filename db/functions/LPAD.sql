-- LPAD: a scalar function that the SQL Server stand-in (stubs/SqlServer) puts in place of each call
-- dbo.LPAD(value, length, pad), from this file: the value as text, padded on the left with the pad character to the
-- length (a longer value is cut to it). The financial workbooks (038 ExcelFNS798, 049 FundMgmtSummary) build a
-- period's YYYYMM from its year and month this way, e.g. LPAD(3, 2, '0') = '03'.
-- Parameters: @Value, @Length, @Pad
CASE WHEN length(@Value) >= @Length THEN substr(@Value, 1, @Length)
     ELSE substr(replace(hex(zeroblob(@Length)), '00', @Pad) || @Value, -@Length, @Length) END
