-- uspMaterial_Insert: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Adds a material (055 ParticipantManager.SaveMaterial, the insert command of its data adapter, from 066
-- frmMaterials) under the next MATERIALID, and gives the new row back, which the adapter writes into the data set's
-- row (its id among them).
-- Parameters: @WICSTATUS char(1), @NAME varchar(50), @ACTIVE char(1), @CREATEUSERID varchar(20), @CREATEDTTM datetime, @MODIFYUSERID varchar(20), @MODIFYDTTM datetime
SET NOCOUNT ON;
INSERT INTO MATERIAL (MATERIALID, WicStatus, NAME, ACTIVE, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM)
SELECT IFNULL(MAX(MATERIALID), 0) + 1, @WICSTATUS, @NAME, @ACTIVE, @CREATEUSERID, @CREATEDTTM, @MODIFYUSERID, @MODIFYDTTM FROM MATERIAL;
SELECT MATERIALID, WicStatus AS WICSTATUS, NAME, ACTIVE, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM
FROM MATERIAL WHERE MATERIALID = (SELECT MAX(MATERIALID) FROM MATERIAL);
