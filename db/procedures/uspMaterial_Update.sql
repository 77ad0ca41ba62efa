-- uspMaterial_Update: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Changes a material's WIC status, name and whether it is active (055 ParticipantManager.SaveMaterial, the update
-- command of its data adapter, from 066 frmMaterials).
-- Parameters: @MATERIALID int, @WICSTATUS char(1), @NAME varchar(50), @ACTIVE char(1), @CREATEUSERID varchar(20), @CREATEDTTM datetime, @MODIFYUSERID varchar(20), @MODIFYDTTM datetime
UPDATE MATERIAL SET WicStatus = @WICSTATUS, NAME = @NAME, ACTIVE = @ACTIVE, MODIFYUSERID = @MODIFYUSERID, MODIFYDTTM = @MODIFYDTTM
WHERE MATERIALID = @MATERIALID;
