-- uspGetParticipantsForBatchPreprocess: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this
-- file. What 009 BenefitValidatorSp needs to work out the benefits a household's members can be issued (055
-- ParticipantManager.GetParticipantsForBatchPreprocess, read by UpdateBatchIssueResolution after a certification, an
-- issue or a batch, and by the batch issue itself): the members with a certification, by household, of the agency,
-- clinic and mailing city when given, whose last benefits run out before @pLastLdtu, by issuance type (@pIssuanceType
-- 1 pick up, 2 batch, 3 all; a terminated member only when its termination reason is one of @pCertTermReason, codes
-- separated by commas), rows @pStartRow to @pEndRow in household order. Nine result sets, in the order the manager
-- reads them: the list rows (their Ready and issues left for the validator), the members' issuance data
-- (V_MEMBERINFOS with the pregnancy's and the bloodwork's), their food instrument sets (V_OUTSTANDINGSETS, with whether
-- every unpaid instrument of the set is voided), the infants of their latest postpartum record, their food
-- prescriptions, the prescriptions' items and the items' reasons, their education contacts and their certifications.
-- With @pCountFlag 1 (GetParticipantsForBatchPreprocessCount) one result set only: the number of those members.
-- Parameters: @pUserId varchar(20), @pCertTermReason varchar(200), @pAgencyID varchar(3), @pServiceSiteID varchar(3), @pIssuanceType int, @pStartRow int, @pEndRow int, @pLastLdtu datetime, @pToday datetime, @pHouseHoldId varchar(8), @pCity varchar(30), @pCountFlag int
SET NOCOUNT ON;
SELECT * INTO #BatchMember FROM (
    SELECT ROW_NUMBER() OVER (ORDER BY m.HOUSEHOLDID, m.STATEWICID) AS ROWNUMBER,
           m.STATEWICID AS STATEWICID, m.HOUSEHOLDID AS HOUSEHOLDID, m.LASTNAME AS LASTNAME, m.FIRSTNAME AS FIRSTNAME,
           m.MIDDLEINITIAL AS MIDDLEINITIAL, c.CERTENDDATE AS CERTENDDATE, m.ISSUANCEFREQUENCY AS IssuanceFrequency,
           c.CERTSTARTDATE AS CERTSTARTDATE, m.SERVICESITEID AS CLINICID, m.AGENCYID AS AGENCYID,
           m.CERTIFICATIONID AS CERTIFICATIONID, h.MAILCITY AS CITY, ss.SERVICESITENAME AS CLINIC,
           m.DATEOFBIRTH AS DOB, v.LastCheckLDTU AS LASTLDTU, m.WICSTATUS AS CATEGORY,
           (SELECT MAX(mc.DueDate) FROM MIDCERTIFICATION mc WHERE mc.CertificationID = m.CERTIFICATIONID) AS MIDCERTDUEDATE,
           (SELECT MAX(e.CONTACTDATE) FROM EDUCATIONCONTACT e WHERE e.STATEWICID = m.STATEWICID) AS LASTNUTEDU,
           (SELECT MAX(a.MEASUREMENTDATE) FROM ANTHROPCONTACT a WHERE a.STATEWICID = m.STATEWICID) AS LASTANTHROP,
           (SELECT MAX(b.RESULTDATE) FROM BLOODWORK b WHERE b.STATEWICID = m.STATEWICID) AS LASTBLOODWORK,
           CAST(NULL AS varchar(5)) AS READY, CAST(NULL AS varchar(8000)) AS ISSUES,
           c.CERTTERMREASON AS CERTTERMREASON, ISNULL(m.TERMINATED, 'N') AS ISTERMED, ISNULL(m.BatchIssuance, 'N') AS ISBATCH
    FROM MEMBER m
    INNER JOIN V_MEMBERINFOS v ON v.stateWICID = m.STATEWICID
    LEFT JOIN CERTCONTACT c ON c.CERTIFICATIONID = m.CERTIFICATIONID
    LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
    LEFT JOIN SERVICESITE ss ON ss.AGENCYID = m.AGENCYID AND ss.SERVICESITEID = m.SERVICESITEID
    WHERE ISNULL(m.CERTIFICATIONID, 0) > 0
      AND (@pAgencyID IS NULL OR @pAgencyID = '' OR m.AGENCYID = @pAgencyID)
      AND (@pServiceSiteID IS NULL OR @pServiceSiteID = '' OR m.SERVICESITEID = @pServiceSiteID)
      AND (@pHouseHoldId IS NULL OR m.HOUSEHOLDID = @pHouseHoldId)
      AND (@pCity IS NULL OR h.MAILCITY = @pCity)
      AND (@pLastLdtu IS NULL OR v.LastCheckLDTU IS NULL OR v.LastCheckLDTU < @pLastLdtu)
      AND (@pIssuanceType = 3 OR (@pIssuanceType = 2 AND m.BatchIssuance = 'Y') OR (@pIssuanceType = 1 AND ISNULL(m.BatchIssuance, 'N') <> 'Y'))
      AND (ISNULL(m.TERMINATED, 'N') <> 'Y' OR CHARINDEX(',' + c.CERTTERMREASON + ',', ',' + ISNULL(@pCertTermReason, '') + ',') > 0)
) x
WHERE ROWNUMBER BETWEEN @pStartRow AND @pEndRow;

IF @pCountFlag = 1
BEGIN
    SELECT COUNT(*) AS MEMBERCOUNT FROM #BatchMember;
    DROP TABLE #BatchMember;
    RETURN;
END

SELECT * FROM #BatchMember ORDER BY ROWNUMBER;

SELECT v.*,
       CAST(CASE WHEN v.WicStatus = 'P' AND p.EXPECTMULTIPLEBIRTHS = 'Y' THEN 1
                 WHEN v.WicStatus = 'B' AND (SELECT COUNT(*) FROM POSTPARTUMINFANT i
                                             INNER JOIN CHILD ch ON ch.STATEWICID = i.STATEWICID AND ch.CURRENTLYBREASTFED = 'Y'
                                             WHERE i.POSTPARTUMID = (SELECT MAX(pp.POSTPARTUMID) FROM POSTPARTUM pp WHERE pp.STATEWICID = v.stateWICID)) >= 2 THEN 1
                 ELSE 0 END AS bit) AS IsMotherOfMultiples,
       (SELECT MIN(s.FIRSTUSEDATE) FROM FOODINSTRUMENTSET s WHERE s.STATEWICID = v.stateWICID AND s.FIRSTUSEDATE >= v.CertStartDate) AS FirstFdtuForCertification,
       (SELECT CASE WHEN MAX(CASE WHEN ISNULL(pi.AMOUNTBREASTFEEDING, '') <= '2' THEN 1 ELSE 0 END) = 1 THEN CAST('9000-12-31' AS datetime)
                    ELSE MAX(CASE WHEN pi.AMOUNTBREASTFEEDING = '5' THEN im.DATEOFBIRTH END) END
        FROM POSTPARTUMINFANT pi LEFT JOIN MEMBER im ON im.STATEWICID = pi.STATEWICID
        WHERE pi.POSTPARTUMID = COALESCE(NULLIF(pc.POSTPARTUMID, 0), (SELECT pp.POSTPARTUMID FROM POSTPARTUM pp WHERE pp.STATEWICID = v.stateWICID
                                                                   ORDER BY pp.CREATEDTTM DESC LIMIT 1))) AS GreaterThanMaxDOB,
       p.BFVERIFIEDPREGNANCY AS PregnantBFVerfiedDate,
       CAST(CASE WHEN EXISTS (SELECT 1 FROM RISKFACTOR rf WHERE rf.CERTIFICATIONID = v.CertificationId AND rf.RISKFACTORID = '335') THEN 1 ELSE 0 END AS bit) AS IsMultiGestationRF335Assigned,
       p.BFAMTDURINGPREG AS BFAmtDuringPreg,
       CAST(CASE WHEN p.EXPECTMULTIPLEBIRTHS = 'Y' THEN 1 ELSE 0 END AS bit) AS IsExpectingMultipleBirths,
       (SELECT MAX(b.RESULTDATE) FROM BLOODWORK b WHERE b.STATEWICID = v.stateWICID AND b.DELAYEDBLOODWORK = 'Y') AS DelayedBloodworkDate,
       bm.ISBATCH AS IsCurrentlyBatch
FROM V_MEMBERINFOS v
INNER JOIN #BatchMember bm ON bm.STATEWICID = v.stateWICID
LEFT JOIN PREGNANCY p ON p.PREGNANCYID = v.PregnancyId
LEFT JOIN CERTCONTACT pc ON pc.CERTIFICATIONID = v.CertificationId
ORDER BY bm.ROWNUMBER;

SELECT o.*,
       CAST(CASE WHEN EXISTS (SELECT 1 FROM FOODINSTRUMENT f WHERE f.FOODINSTRUMENTSETID = o.FoodInstrumentSetID
                              AND f.PAIDDATE IS NULL AND f.VOIDEDDATE IS NULL) THEN 0 ELSE 1 END AS bit) AS AllUnpaidInstrumentsVoided
FROM V_OUTSTANDINGSETS o
INNER JOIN #BatchMember bm ON bm.STATEWICID = o.StateWICID;

SELECT i.*, pp.STATEWICID AS MomsStateWicId
FROM POSTPARTUMINFANT i
INNER JOIN POSTPARTUM pp ON pp.POSTPARTUMID = i.POSTPARTUMID
INNER JOIN #BatchMember bm ON bm.STATEWICID = pp.STATEWICID
WHERE pp.POSTPARTUMID = (SELECT MAX(p2.POSTPARTUMID) FROM POSTPARTUM p2 WHERE p2.STATEWICID = pp.STATEWICID);

SELECT fp.*
FROM FOODPRESCRIPTION fp
INNER JOIN #BatchMember bm ON bm.STATEWICID = fp.STATEWICID;

SELECT fpi.*
FROM FOODPRESCRIPTIONITEM fpi
INNER JOIN FOODPRESCRIPTION fp ON fp.STATEWICID = fpi.STATEWICID AND fp.PRESCRIPTIONDATE = fpi.PRESCRIPTIONDATE
INNER JOIN #BatchMember bm ON bm.STATEWICID = fpi.STATEWICID;

SELECT r.*
FROM FOODPRESCRIPTIONITEMREASON r
INNER JOIN FOODPRESCRIPTIONITEM fpi ON fpi.STATEWICID = r.STATEWICID AND fpi.PRESCRIPTIONDATE = r.PRESCRIPTIONDATE AND fpi.FOODITEMID = r.FOODITEMID
INNER JOIN FOODPRESCRIPTION fp ON fp.STATEWICID = r.STATEWICID AND fp.PRESCRIPTIONDATE = r.PRESCRIPTIONDATE
INNER JOIN #BatchMember bm ON bm.STATEWICID = r.STATEWICID;

SELECT e.*
FROM EDUCATIONCONTACT e
INNER JOIN #BatchMember bm ON bm.STATEWICID = e.STATEWICID;

SELECT c.*
FROM CERTCONTACT c
INNER JOIN #BatchMember bm ON bm.STATEWICID = c.STATEWICID;

DROP TABLE #BatchMember;
