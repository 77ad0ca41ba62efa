-- uspMaterial_Select: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The materials handed to participants (MATERIAL: its WIC status, name, whether active), all of them, or the one of
-- @MATERIALID where given (055 ParticipantManager.GetMaterial into dsMaterial.Material, which 066 frmMaterials and
-- 062's nutrition contact list; SaveMaterial's select command).
-- Parameters: @MATERIALID int (may be left out)
SET NOCOUNT ON;
SELECT MATERIALID, WicStatus AS WICSTATUS, NAME, ACTIVE, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM
FROM MATERIAL
WHERE @MATERIALID IS NULL OR MATERIALID = @MATERIALID
ORDER BY NAME;
