-- uspMaterialContactItemsSave: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Saves a material contact (055 ParticipantManager.SaveMaterialContact; F1 folder's Nutrition Education tab > Material,
-- 062 frmMaterialContact): @pContactXml is the XML of a dsMaterialContact data set, one <MATERIALCONTACT> a material
-- given, all of one member and date (OLDMATERIALDATE, when the contact is edited, the date it had). The materials of
-- the edited contact are replaced by those given. A material given twice on one date breaks the table's key, which the
-- window reports as a duplicate. The row and column patterns and declarations change nothing here.
-- Parameters: @pContactXml varchar(max), @pContactRowPattern varchar(256), @pContactColumnPattern varchar(1000), @pContactColumnDeclaration varchar(1000)
SET NOCOUNT ON;
SELECT SUBSTRING(p.String, CHARINDEX('<STATEWICID>', p.String) + 12, CHARINDEX('</STATEWICID>', p.String) - CHARINDEX('<STATEWICID>', p.String) - 12) AS STATEWICID,
       CAST(REPLACE(SUBSTRING(p.String, CHARINDEX('<MATERIALDATE>', p.String) + 14, 19), 'T', ' ') AS datetime) AS MATERIALDATE,
       CASE WHEN CHARINDEX('<OLDMATERIALDATE>', p.String) > 0 THEN CAST(REPLACE(SUBSTRING(p.String, CHARINDEX('<OLDMATERIALDATE>', p.String) + 17, 19), 'T', ' ') AS datetime) END AS OLDMATERIALDATE,
       CAST(SUBSTRING(p.String, CHARINDEX('<MATERIALID>', p.String) + 12, CHARINDEX('</MATERIALID>', p.String) - CHARINDEX('<MATERIALID>', p.String) - 12) AS int) AS MATERIALID,
       SUBSTRING(p.String, CHARINDEX('<MODIFYUSERID>', p.String) + 14, CHARINDEX('</MODIFYUSERID>', p.String) - CHARINDEX('<MODIFYUSERID>', p.String) - 14) AS MODIFYUSERID
INTO #material
FROM dbo.SplitText(@pContactXml, '</MATERIALCONTACT>') p WHERE CHARINDEX('<MATERIALCONTACT>', p.String) > 0;
DELETE FROM MaterialContact
WHERE EXISTS (SELECT 1 FROM #material m WHERE m.STATEWICID = MaterialContact.STATEWICID AND m.OLDMATERIALDATE IS NOT NULL
              AND MaterialContact.MaterialDate = m.OLDMATERIALDATE);
INSERT INTO MaterialContact (STATEWICID, MaterialDate, MATERIALID, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM)
SELECT STATEWICID, MATERIALDATE, MATERIALID, MODIFYUSERID, GETDATE(), MODIFYUSERID, GETDATE() FROM #material;
DROP TABLE #material;
