-- uspMaterialContact_Select: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The materials handed to participants, one row per participant, material date and material (MaterialContact; 055
-- ParticipantManager.GetMaterialContact into dsMaterialContact.MATERIALCONTACT, which 066 frmMaterials reads; the
-- date is also given as OLDMATERIALDATE, the key a later save finds the row by).
-- Parameters: (none)
SET NOCOUNT ON;
SELECT STATEWICID, MaterialDate AS MATERIALDATE, MaterialDate AS OLDMATERIALDATE, MATERIALID, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM
FROM MaterialContact
ORDER BY STATEWICID, MaterialDate, MATERIALID;
