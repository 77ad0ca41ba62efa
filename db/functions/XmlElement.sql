-- XmlElement: a scalar function that the SQL Server stand-in (stubs/SqlServer) puts in place of each call
-- dbo.XmlElement(xml, name), from this file: the text of the first element <name>...</name> of the xml (its &lt; &gt;
-- &amp; read back as < > &), NULL where the xml holds no such element (a DataSet's GetXml leaves a null value out).
-- uspInterviewAgencyPackageSaveData reads the rows of the package's DataSet XML this way.
-- Parameters: @Xml, @Name
CASE WHEN instr(@Xml, '<' || @Name || '>') > 0 THEN
     replace(replace(replace(substr(@Xml, instr(@Xml, '<' || @Name || '>') + length(@Name) + 2,
         instr(@Xml, '</' || @Name || '>') - instr(@Xml, '<' || @Name || '>') - length(@Name) - 2), '&lt;', '<'), '&gt;', '>'), '&amp;', '&') END
