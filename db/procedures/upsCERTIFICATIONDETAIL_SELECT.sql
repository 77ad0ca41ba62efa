-- upsCERTIFICATIONDETAIL_SELECT: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- One certification's details for the Certification History tab's Show Details (055
-- CertificationHistory.GetCertificationDetail, 062 frmCertificationDetails): the staff member who certified (name of
-- USERPROFILE, else the user id), the WIC category, the start date, the staff and the participant's rights signatures.
-- Parameters: @CERTIFICATIONID int
SET NOCOUNT ON;
SELECT IFNULL(u.FIRSTNAME || ' ' || u.LASTNAME, c.CREATEUSERID) AS STAFFNAME,
       strftime('%m/%d/%Y', c.CERTSTARTDATE) AS STARTDATE, strftime('%m/%d/%Y', c.CERTENDDATE) AS ENDDATE,
       IFNULL(w.Description, c.CERTWICSTATUS) AS WICSTATUS, s.CSIGNATURE AS STAFFESIGN, r.CSIGNATURE AS RIGHTESIGN
FROM CERTCONTACT c
LEFT JOIN USERPROFILE u ON UPPER(u.USERID) = UPPER(c.CREATEUSERID)
LEFT JOIN WICSTATUS w ON w.WICSTATUS = c.CERTWICSTATUS
LEFT JOIN CERTSTAFFESIGN s ON s.CERTIFICATIONID = c.CERTIFICATIONID
LEFT JOIN RIGHTSESIGN r ON r.RIGHTSESIGNID = c.RIGHTSESIGNID
WHERE c.CERTIFICATIONID = @CERTIFICATIONID;
