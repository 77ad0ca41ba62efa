-- uspGetMinFDTUForCert: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The first day to use of the earliest benefits issued under a certification (055
-- ParticipantManager.GetCertificationMinFDTU, which issuing benefits, 009 CheckProcess.IsValidBenefitsPeriod, calls
-- to anchor the benefit months of the certification): the least FIRSTUSEDATE of the member's food instrument sets
-- (FOODINSTRUMENTSET of CERTCONTACT.STATEWICID) whose first day to use falls within the certification's start and
-- end dates. NULL when none has been issued yet (the caller then reads Date.MinValue: no minimum).
-- Parameters: @CertificationID int
SET NOCOUNT ON;
SELECT MIN(s.FIRSTUSEDATE) AS MinFDTU
FROM CERTCONTACT c
JOIN FOODINSTRUMENTSET s ON s.STATEWICID = c.STATEWICID
WHERE c.CERTIFICATIONID = @CertificationID
  AND s.FIRSTUSEDATE >= c.CERTSTARTDATE
  AND (c.CERTENDDATE IS NULL OR s.FIRSTUSEDATE <= c.CERTENDDATE);
