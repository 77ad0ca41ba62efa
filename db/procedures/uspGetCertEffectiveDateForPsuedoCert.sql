-- uspGetCertEffectiveDateForPsuedoCert: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The end and effective dates of a member's certification (055 ParticipantManager.GetCertEffectiveDateForPsuedoCert, which
-- the Participant List's details call for the Cert Eff Date shown): the member's latest certification by effective date
-- (of the start date given, else of any), its end date first; its effective date is that of the first certification of
-- its start date, since a pseudo certification (a category change within a certification: 055 CreatePsuedoCertification)
-- keeps the start date of the one it continues. No row when the member has no certification.
-- Parameters: @pStateWicId varchar(8), @pCertStartDate datetime (NULL: any start date)
SET NOCOUNT ON;
SELECT TOP 1 c.CERTENDDATE AS CertEndDate,
       (SELECT MIN(f.CERTEFFECTIVEDATE) FROM CERTCONTACT f
        WHERE f.STATEWICID = c.STATEWICID AND DATEDIFF(day, f.CERTSTARTDATE, c.CERTSTARTDATE) = 0) AS CertEffectiveDate
FROM CERTCONTACT c
WHERE c.STATEWICID = @pStateWicId
  AND (@pCertStartDate IS NULL OR DATEDIFF(day, c.CERTSTARTDATE, @pCertStartDate) = 0)
ORDER BY c.CERTEFFECTIVEDATE DESC, c.CERTIFICATIONID DESC;
