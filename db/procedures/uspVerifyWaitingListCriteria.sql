-- uspVerifyWaitingListCriteria: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Whether an applicant goes on the waiting list (055 ParticipantManager.VerifyWaitingListCriteria, asked by 030
-- frmPrescreenApplicant on saving, by the certification guided scripts and by 062 frmEditWaitingList): Result 1 when
-- the waiting-list eligibility profile in effect today (WLELIGIBILITYPROFILE) has a criterion in effect
-- (WLELIGIBILITYCRITERIA) for her WIC status, of a priority the programme no longer serves (at or past the profile's
-- lowest unserved priority), for her age category when the criterion names one (AGECATEGORY: age in months or
-- years); an applicant with a VOC document only when the profile holds those too. Else 0.
-- Parameters: @wic_status_code char(1), @date_of_birth datetime, @voc_document bit, @state_wic_id varchar(8)
SET NOCOUNT ON;
SELECT CASE WHEN EXISTS (
    SELECT 1
    FROM WLELIGIBILITYPROFILE p
    JOIN WLELIGIBILITYCRITERIA c ON c.WLEligibilityProfileID = p.WLEligibilityProfileID
    LEFT JOIN AGECATEGORY a ON a.AGECATEGORYID = c.AGECATEGORYID AND a.WICSTATUS = c.WICSTATUS
    WHERE p.EFFECTIVEDATE <= GETDATE() AND (p.EXPIRATIONDATE IS NULL OR p.EXPIRATIONDATE > GETDATE())
      AND (c.EFFECTIVEDATE IS NULL OR c.EFFECTIVEDATE <= GETDATE()) AND (c.EXPIRATIONDATE IS NULL OR c.EXPIRATIONDATE > GETDATE())
      AND c.WICSTATUS = @wic_status_code
      AND (p.LOWESTUNSERVEDPRIORITY IS NULL OR c.PRIORITY >= p.LOWESTUNSERVEDPRIORITY)
      AND (@voc_document = 0 OR p.VOCDOCUMENT IN ('Y', '1'))
      AND (a.AGECATEGORYID IS NULL
           OR (a.AGEMETHOD = 'M' AND DATEDIFF(month, @date_of_birth, GETDATE()) BETWEEN a.MINAGE AND a.MAXAGE)
           OR (a.AGEMETHOD <> 'M' AND DATEDIFF(year, @date_of_birth, GETDATE()) BETWEEN a.MINAGE AND a.MAXAGE))
) THEN 1 ELSE 0 END AS Result;
