-- uspMaterial_Delete: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Removes a material (055 ParticipantManager.SaveMaterial, the delete command of its data adapter; 066 frmMaterials
-- offers deletion only for a material no contact holds, GetMaterialIDsInUse).
-- Parameters: @MATERIALID int
DELETE FROM MATERIAL WHERE MATERIALID = @MATERIALID;
