-- uspGetCheckLayout: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The state's custom check layout (066 frmCheckLayoutConfiguration, 030 Startup), its result sets in the order they read
-- them: the layout; the state's business rules; the font families; the font display sizes; the layout's fields (each
-- field's description and check property name, position, font and justification); the fonts.
SET NOCOUNT ON;
SELECT LAYOUTID AS LayoutID, DESCRIPTION AS Description, CHECKSPERPAGE AS ChecksPerPage, CHECKHEIGHT AS CheckHeight,
       CHECKITEMOFFSET AS CheckItemOffset, USECHECKLAYOUT AS UseCheckLayout
FROM CHECKLAYOUT ORDER BY LAYOUTID;
SELECT CATEGORYID, VALUE, DESCRIPTION FROM STATEBUSINESSRULES ORDER BY CATEGORYID;
SELECT DISTINCT FONTFAMILY AS FontFamily FROM CHECKFONT ORDER BY FONTFAMILY;
SELECT DISTINCT FONTDISPLAYSIZE AS FontDisplaySize FROM CHECKFONT ORDER BY FONTDISPLAYSIZE;
SELECT d.LAYOUTID AS LayoutID, d.FIELDID AS FieldID, f.DESCRIPTION AS Description, f.CHECKPROPERTYNAME AS CheckPropertyName,
       d.XPOSITION AS XPosition, d.YPOSITION AS YPosition, d.FONTID AS FontId, d.RIGHTJUSTIFIED AS RightJustified,
       d.TESTCHARACTERS AS TestCharacters
FROM CHECKLAYOUTDETAIL d JOIN CHECKLAYOUTFIELD f ON f.FIELDID = d.FIELDID
WHERE d.LAYOUTID = (SELECT MIN(LAYOUTID) FROM CHECKLAYOUT)
ORDER BY d.FIELDID;
SELECT FONTID AS FontId, FONTFAMILY AS FontFamily, FONTDISPLAYSIZE AS FontDisplaySize, PRINTERFONTCODE AS PrinterFontCode
FROM CHECKFONT ORDER BY FONTID;
