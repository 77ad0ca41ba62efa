-- uspCERTIFICATIONHISTORY_SELECT: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The member's certification history (055 CertificationHistory.GetCertificationHistory, the folder's Certification
-- History tab, 062 ctlCertificationHistory): one row a certification that has ended or was found ineligible, newest
-- first. CERTHISTORYLINE "Certification <start> - <end> <category>" (the tab reads the 10 characters after "- " as
-- the end date); an ineligible attempt has DEMOLINE 'INELIGIBLE' (the tab writes its own line). The step lines tell
-- each guided-script step of the certification (CertHistory, Enums.CertStepType) done or not. A completed
-- mid-certification assessment (MIDCERTIFICATION) is a row of its own with its MIDCERTIFICATIONID and its steps, dated
-- by its completion.
-- Parameters: @STATEWICID varchar(8)
SET NOCOUNT ON;
SELECT CERTIFICATIONID, MIDCERTIFICATIONID, CERTHISTORYLINE, DEMOLINE, HEALTHINFOLINE, HEIGHTWEIGHTLINE, BLOODWORKLINE, IMMUNIZATIONLINE, VENACONTACTLINE, RISKFACTORLINE, REFERRALLINE, NUTRITIONEDLINE, FOODPRESCRIPTIONLINE, SOAPNOTELINE FROM (
SELECT c.CERTSTARTDATE AS SORTDATE, c.CERTIFICATIONID, NULL AS MIDCERTIFICATIONID,
       'Certification ' || strftime('%m/%d/%Y', c.CERTSTARTDATE) || ' - ' || IFNULL(strftime('%m/%d/%Y', c.CERTENDDATE), '') || ' ' || IFNULL(w.Description, '') AS CERTHISTORYLINE,
       CASE WHEN IFNULL(c.CERTINELIGIBLEREASON, '') <> '' THEN 'INELIGIBLE' ELSE 'Demographics: ' || (SELECT CASE MAX(h.StepAcknowledged) WHEN 'Y' THEN 'done' ELSE 'not done' END FROM CertHistory h WHERE h.CertificationID = c.CERTIFICATIONID AND h.CertStepID = '1') END AS DEMOLINE,
       'Health Information: ' || (SELECT CASE MAX(h.StepAcknowledged) WHEN 'Y' THEN 'done' ELSE 'not done' END FROM CertHistory h WHERE h.CertificationID = c.CERTIFICATIONID AND h.CertStepID = '3') AS HEALTHINFOLINE,
       'Height and Weight: ' || (SELECT CASE MAX(h.StepAcknowledged) WHEN 'Y' THEN 'done' ELSE 'not done' END FROM CertHistory h WHERE h.CertificationID = c.CERTIFICATIONID AND h.CertStepID = '4') AS HEIGHTWEIGHTLINE,
       'Blood Work: ' || (SELECT CASE MAX(h.StepAcknowledged) WHEN 'Y' THEN 'done' ELSE 'not done' END FROM CertHistory h WHERE h.CertificationID = c.CERTIFICATIONID AND h.CertStepID = '5') AS BLOODWORKLINE,
       'Immunizations: ' || (SELECT CASE MAX(h.StepAcknowledged) WHEN 'Y' THEN 'done' ELSE 'not done' END FROM CertHistory h WHERE h.CertificationID = c.CERTIFICATIONID AND h.CertStepID = '6') AS IMMUNIZATIONLINE,
       'Nutrition Assessment: ' || (SELECT CASE MAX(h.StepAcknowledged) WHEN 'Y' THEN 'done' ELSE 'not done' END FROM CertHistory h WHERE h.CertificationID = c.CERTIFICATIONID AND h.CertStepID = '7') AS VENACONTACTLINE,
       'Risk Factors: ' || (SELECT CASE MAX(h.StepAcknowledged) WHEN 'Y' THEN 'done' ELSE 'not done' END FROM CertHistory h WHERE h.CertificationID = c.CERTIFICATIONID AND h.CertStepID = '8') AS RISKFACTORLINE,
       'Referrals/Other Programs: ' || (SELECT CASE MAX(h.StepAcknowledged) WHEN 'Y' THEN 'done' ELSE 'not done' END FROM CertHistory h WHERE h.CertificationID = c.CERTIFICATIONID AND h.CertStepID = '9') AS REFERRALLINE,
       'Nutrition Education: ' || (SELECT CASE MAX(h.StepAcknowledged) WHEN 'Y' THEN 'done' ELSE 'not done' END FROM CertHistory h WHERE h.CertificationID = c.CERTIFICATIONID AND h.CertStepID = '10') AS NUTRITIONEDLINE,
       'Food Prescription: ' || (SELECT CASE MAX(h.StepAcknowledged) WHEN 'Y' THEN 'done' ELSE 'not done' END FROM CertHistory h WHERE h.CertificationID = c.CERTIFICATIONID AND h.CertStepID = '11') AS FOODPRESCRIPTIONLINE,
       'SOAP Notes: ' || (SELECT CASE MAX(h.StepAcknowledged) WHEN 'Y' THEN 'done' ELSE 'not done' END FROM CertHistory h WHERE h.CertificationID = c.CERTIFICATIONID AND h.CertStepID = '12') AS SOAPNOTELINE
FROM CERTCONTACT c
LEFT JOIN WICSTATUS w ON w.WICSTATUS = c.CERTWICSTATUS
WHERE c.STATEWICID = @STATEWICID AND (c.CERTENDDATE IS NOT NULL OR IFNULL(c.CERTINELIGIBLEREASON, '') <> '')
UNION ALL
SELECT mc.CompletedDate, mc.CertificationID, mc.MidCertificationID,
       'Mid-certification Assessment ' || strftime('%m/%d/%Y', mc.CompletedDate),
       'Demographics: ' || (SELECT CASE MAX(h.StepAcknowledged) WHEN 'Y' THEN 'done' ELSE 'not done' END FROM CertHistory h WHERE h.MidCertificationID = mc.MidCertificationID AND h.CertStepID = '1'),
       'Health Information: ' || (SELECT CASE MAX(h.StepAcknowledged) WHEN 'Y' THEN 'done' ELSE 'not done' END FROM CertHistory h WHERE h.MidCertificationID = mc.MidCertificationID AND h.CertStepID = '3'),
       'Height and Weight: ' || (SELECT CASE MAX(h.StepAcknowledged) WHEN 'Y' THEN 'done' ELSE 'not done' END FROM CertHistory h WHERE h.MidCertificationID = mc.MidCertificationID AND h.CertStepID = '4'),
       'Blood Work: ' || (SELECT CASE MAX(h.StepAcknowledged) WHEN 'Y' THEN 'done' ELSE 'not done' END FROM CertHistory h WHERE h.MidCertificationID = mc.MidCertificationID AND h.CertStepID = '5'),
       'Immunizations: ' || (SELECT CASE MAX(h.StepAcknowledged) WHEN 'Y' THEN 'done' ELSE 'not done' END FROM CertHistory h WHERE h.MidCertificationID = mc.MidCertificationID AND h.CertStepID = '6'),
       'Nutrition Assessment: ' || (SELECT CASE MAX(h.StepAcknowledged) WHEN 'Y' THEN 'done' ELSE 'not done' END FROM CertHistory h WHERE h.MidCertificationID = mc.MidCertificationID AND h.CertStepID = '7'),
       'Risk Factors: ' || (SELECT CASE MAX(h.StepAcknowledged) WHEN 'Y' THEN 'done' ELSE 'not done' END FROM CertHistory h WHERE h.MidCertificationID = mc.MidCertificationID AND h.CertStepID = '8'),
       'Referrals/Other Programs: ' || (SELECT CASE MAX(h.StepAcknowledged) WHEN 'Y' THEN 'done' ELSE 'not done' END FROM CertHistory h WHERE h.MidCertificationID = mc.MidCertificationID AND h.CertStepID = '9'),
       'Nutrition Education: ' || (SELECT CASE MAX(h.StepAcknowledged) WHEN 'Y' THEN 'done' ELSE 'not done' END FROM CertHistory h WHERE h.MidCertificationID = mc.MidCertificationID AND h.CertStepID = '10'),
       'Food Prescription: ' || (SELECT CASE MAX(h.StepAcknowledged) WHEN 'Y' THEN 'done' ELSE 'not done' END FROM CertHistory h WHERE h.MidCertificationID = mc.MidCertificationID AND h.CertStepID = '11'),
       'SOAP Notes: ' || (SELECT CASE MAX(h.StepAcknowledged) WHEN 'Y' THEN 'done' ELSE 'not done' END FROM CertHistory h WHERE h.MidCertificationID = mc.MidCertificationID AND h.CertStepID = '12')
FROM MIDCERTIFICATION mc JOIN CERTCONTACT c ON c.CERTIFICATIONID = mc.CertificationID
WHERE c.STATEWICID = @STATEWICID AND mc.CompletedDate IS NOT NULL
)
ORDER BY SORTDATE DESC, CERTIFICATIONID DESC;
