-- SplitText: a table-valued function that the SQL Server stand-in (stubs/SqlServer) puts in place of each call
-- dbo.SplitText(list, delimiter), from this file, as a subquery: one row per piece of the list between the
-- delimiters, in one column String, in order (an empty piece is an empty String; the caller drops those,
-- e.g. WHERE DATALENGTH(S.String) > 0). The UPC saves of 050 FoodInstrumentsManager and NationalUPCFile read the
-- APL type codes of a UPC ("A,B") into EBTUPCAPLTYPE rows this way.
-- Parameters: @List, @Delimiter
WITH RECURSIVE SPLITTEXT_PIECES (N, String, Rest) AS (
    SELECT 0, '', @List || @Delimiter
    UNION ALL
    SELECT N + 1, substr(Rest, 1, instr(Rest, @Delimiter) - 1), substr(Rest, instr(Rest, @Delimiter) + length(@Delimiter))
    FROM SPLITTEXT_PIECES WHERE Rest <> '' AND instr(Rest, @Delimiter) > 0
)
SELECT N AS Position, String FROM SPLITTEXT_PIECES WHERE N > 0
