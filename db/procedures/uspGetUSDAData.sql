-- uspGetUSDAData: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The PC20XX file's rows (055 ParticipantManager.GetUSDAData; 061 frmGeneratePCFile.ProcessMembers writes each row as
-- one fixed-width line): one row a certification (CERTCONTACT) in force in the program year (@programYear 'yyyyMM':
-- from that month's first day to the year's end), the latest of each participant, with the member, household, the
-- certification's latest income screen, blood work and measurement, its risk factors (each right-aligned in 4, up to
-- 15), the pregnancy and the infant's/child's birth and breastfeeding data. Dates are yyyyMMdd. Values the schema does
-- not hold (income period and range, length of breastfeeding, weight gained, food package codes) are NULL: the writer
-- leaves their fields blank.
-- Parameters: @programYear varchar(6)
SET NOCOUNT ON;
SELECT (SELECT p.FEDSTATECD FROM STATEPROFILE p WHERE IFNULL(TRIM(p.FEDSTATECD), '') <> '' LIMIT 1) AS FedStateCD,
       IFNULL(c.SERVICESITEID, m.SERVICESITEID) AS ServiceSiteID, m.STATEWICID AS CaseID,
       strftime('%Y%m%d', m.DATEOFBIRTH) AS DateOfBirth, m.RACEETHNICITY AS RaceEthnicity,
       c.CERTWICSTATUS AS CertCategory, strftime('%Y%m%d', pg.EXPDELIVDATE) AS ExpDateOfDeliv,
       strftime('%Y%m%d', c.CERTSTARTDATE) AS DateOfCert, m.GENDER AS GenderCode,
       c.CERTASSIGNEDPRIORITY AS RiskPriorityCode, IFNULL(ic.TANF, h.TANF) AS TANF,
       IFNULL(ic.FOODSTAMPS, h.FOODSTAMPS) AS SNAP, IFNULL(ic.MEDICAID, m.MEDICAID) AS Medicaid, h.MIGRANT AS Migrant,
       IFNULL(ic.HOUSEHOLDSIZE, h.HOUSEHOLDSIZE) AS NumInFamily, CAST(ROUND(ic.ANNUALAMOUNT) AS INTEGER) AS FamilyIncome,
       NULL AS IncomePeriod, NULL AS IncomeRange,
       (SELECT group_concat(printf('%4s', r.RISKFACTORID), '')
          FROM (SELECT RISKFACTORID FROM RISKFACTOR WHERE CERTIFICATIONID = c.CERTIFICATIONID
                ORDER BY RISKFACTORID LIMIT 15) r) AS NutritionRisks,
       CAST(ROUND(b.HEMOGLOBIN * 10) AS INTEGER) AS Hemoglobin, CAST(ROUND(b.HEMATOCRIT) AS INTEGER) AS Hematocrit,
       strftime('%Y%m%d', b.RESULTDATE) AS DateOfBloodTest,
       an.WEIGHTPOUNDS AS WeightPounds, an.WEIGHTOUNCES / 4 AS QtrLBs, an.LENGTHINCHES AS LengthInches,
       an.LENGTHEIGHTHS AS LengthEighths, strftime('%Y%m%d', an.MEASUREMENTDATE) AS MeasurementDate,
       ch.CURRENTLYBREASTFED AS CurrentlyBF, ch.EVERBREASTFED AS EverBF, NULL AS LenOfTimeBF,
       strftime('%Y%m%d', ch.BFVERIFIEDDATE) AS BFVerifiedDate, NULL AS FoodCodes, NULL AS FoodPackageType,
       (SELECT strftime('%Y%m%d', MIN(f.CERTEFFECTIVEDATE)) FROM CERTCONTACT f WHERE f.STATEWICID = m.STATEWICID) AS FirstCertEffDate,
       pg.EDUCATIONLEVEL AS EducationLevel,
       (SELECT COUNT(*) FROM MEMBER hm WHERE hm.HOUSEHOLDID = m.HOUSEHOLDID AND hm.CERTIFICATIONID IS NOT NULL) AS HouseholdCount,
       pg.LASTPREGEND AS LastPregEnd, pg.NUMBEROFPREGNANCIES AS NumberOfPregnancies,
       pg.NUMBERLIVEBIRTHS AS NumberLiveBirths, pg.PREPREGWEIGHT AS PrePregWeight, NULL AS WeightGained,
       ch.WEIGHTPOUNDS AS BabyBirthWeightLB, ch.WEIGHTOUNCES AS BabyBirthWeightOZ, ch.LENGTHINCHES AS BabyBirthLengthIn,
       ch.LENGTHEIGHTHS AS BabyBirthLength8s, IFNULL(ic.FDPIR, h.FDPIR) AS FDPIR, NULL AS GARVANEXFoodCodes
FROM CERTCONTACT c
JOIN MEMBER m ON m.STATEWICID = c.STATEWICID
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
LEFT JOIN PREGNANCY pg ON pg.PREGNANCYID = c.PREGNANCYID
LEFT JOIN CHILD ch ON ch.STATEWICID = m.STATEWICID
LEFT JOIN INCOMECONTACT ic ON ic.STATEWICID = m.STATEWICID AND ic.SCREENDATE =
     (SELECT MAX(x.SCREENDATE) FROM INCOMECONTACT x WHERE x.STATEWICID = m.STATEWICID AND x.CERTSTARTDATE = c.CERTSTARTDATE)
LEFT JOIN BLOODWORK b ON b.STATEWICID = m.STATEWICID AND b.RESULTDATE =
     (SELECT MAX(x.RESULTDATE) FROM BLOODWORK x WHERE x.STATEWICID = m.STATEWICID AND x.CERTSTARTDATE = c.CERTSTARTDATE)
LEFT JOIN ANTHROPCONTACT an ON an.STATEWICID = m.STATEWICID AND an.MEASUREMENTDATE =
     (SELECT MAX(x.MEASUREMENTDATE) FROM ANTHROPCONTACT x WHERE x.STATEWICID = m.STATEWICID AND x.CERTSTARTDATE = c.CERTSTARTDATE)
WHERE c.CERTIFICATIONID = (SELECT x.CERTIFICATIONID FROM CERTCONTACT x WHERE x.STATEWICID = c.STATEWICID
          AND x.CERTSTARTDATE < (CAST(substr(@programYear, 1, 4) AS INTEGER) + 1) || '-01-01'
          AND IFNULL(x.CERTTERMDATE, IFNULL(x.CERTENDDATE, '9999-12-31')) >= substr(@programYear, 1, 4) || '-' || substr(@programYear, 5, 2) || '-01'
          ORDER BY x.CERTSTARTDATE DESC, x.CERTIFICATIONID DESC LIMIT 1)
ORDER BY IFNULL(c.SERVICESITEID, m.SERVICESITEID), m.STATEWICID;
