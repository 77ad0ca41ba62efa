-- db/referencedata.sql: the reference data a clinic workstation needs to start and log in, offline against its local
-- (MIMETO) database. The SQL Server stand-in runs it after schema.sql when it makes a database.
-- A state office (agency 000) and one clinic (agency 010, clinic 011), one user at both, one role with the
-- clinic, CAS and state office application permissions, the security settings and the state business rules the
-- start reads. The user "clinic1" logs in with the password "Clinic123!" (stored encrypted as
-- WIC.Shared.Security.ApplicationManager.Encrypt gives it).

-- The state and its agencies, clinics and locations.
INSERT INTO STATEPROFILE (STATECD, NAME, STATELOCATION, STATEAGENCYNAME) VALUES ('ZZ', 'Test State', 'Capital City', 'State WIC Office');

INSERT INTO AGENCY (AGENCYID, NAME, ADDRESS, CITY, ZIPCODE, TELEPHONE, STATEWIDE, HIDDENAGENCY, STATECD) VALUES ('000', 'State Office', '1 State Street', 'Capital City', '99001', '5550100', 'Y', 'N', 'ZZ');
INSERT INTO AGENCY (AGENCYID, NAME, ADDRESS, CITY, ZIPCODE, TELEPHONE, STATEWIDE, HIDDENAGENCY, STATECD) VALUES ('010', 'Central Agency', '10 Main Street', 'Capital City', '99002', '5550110', 'N', 'N', 'ZZ');

INSERT INTO SERVICESITE (AGENCYID, SERVICESITEID, SERVICESITENAME, ADDRESS, CITY, STATECD, ZIPCODE, TELEPHONE, CHECKEDOUT, CHECKOUTSTATUS, DEFAULTLANGUAGE, FOODDELIVERYSYSTEMCHECK, FOODDELIVERYSYSTEMVOUCHER, FOODDELIVERYSYSTEMDIRECTDIST, FOODDELIVERYSYSTEMEBT) VALUES ('000', '000', 'State Office', '1 State Street', 'Capital City', 'ZZ', '99001', '5550100', 'N', 'N', 'E', 'N', 'N', 'N', 'N');
INSERT INTO SERVICESITE (AGENCYID, SERVICESITEID, SERVICESITENAME, ADDRESS, CITY, STATECD, ZIPCODE, TELEPHONE, CHECKEDOUT, CHECKOUTSTATUS, DEFAULTLANGUAGE, FOODDELIVERYSYSTEMCHECK, FOODDELIVERYSYSTEMVOUCHER, FOODDELIVERYSYSTEMDIRECTDIST, FOODDELIVERYSYSTEMEBT) VALUES ('010', '011', 'Central Clinic', '12 Main Street', 'Capital City', 'ZZ', '99002', '5550111', 'N', 'N', 'E', 'Y', 'N', 'N', 'N');

INSERT INTO LOCATION (LocationID, ServiceSiteID, AgencyID) VALUES (1, '000', '000');
INSERT INTO LOCATION (LocationID, ServiceSiteID, AgencyID) VALUES (2, '011', '010');

INSERT INTO V_ALLLOCATIONS (LocationID, ServiceSiteID, AgencyID, AgencyName, ClinicName, LocationName, LocationIsClinic) VALUES (1, '000', '000', 'State Office', 'State Office', 'State Office', 'N');
INSERT INTO V_ALLLOCATIONS (LocationID, ServiceSiteID, AgencyID, AgencyName, ClinicName, LocationName, LocationIsClinic) VALUES (2, '011', '010', 'Central Agency', 'Central Clinic', 'Central Agency - Central Clinic', 'Y');

-- The clinic works offline on its local server.
INSERT INTO OfflineClinicFlag (AgencyID, ServiceSiteID, IsOffline) VALUES ('010', '011', '1');

-- Access levels, the application features, their permissions and one role holding them.
INSERT INTO ACCESSLEVEL (ACCESSLEVELID, DESCRIPTION) VALUES (1, 'None');
INSERT INTO ACCESSLEVEL (ACCESSLEVELID, DESCRIPTION) VALUES (2, 'View');
INSERT INTO ACCESSLEVEL (ACCESSLEVELID, DESCRIPTION) VALUES (3, 'Add');
INSERT INTO ACCESSLEVEL (ACCESSLEVELID, DESCRIPTION) VALUES (4, 'Full');

INSERT INTO FEATURE (FEATUREID, DESCRIPTION, FEATUREGROUP) VALUES (149, 'Clinic Application', 'Clinic');
INSERT INTO FEATURE (FEATUREID, DESCRIPTION, FEATUREGROUP) VALUES (300, 'State Office Application', 'State Office');
INSERT INTO FEATURE (FEATUREID, DESCRIPTION, FEATUREGROUP) VALUES (744, 'Central Administration Site Application', 'CAS');

INSERT INTO PERMISSION (PERMISSIONID, ACCESSLEVELID, FEATUREID) VALUES (1, 4, 149);
INSERT INTO PERMISSION (PERMISSIONID, ACCESSLEVELID, FEATUREID) VALUES (2, 4, 300);
INSERT INTO PERMISSION (PERMISSIONID, ACCESSLEVELID, FEATUREID) VALUES (3, 4, 744);

INSERT INTO Role (RoleID, RoleName, DESCRIPTION) VALUES (1, 'Clinic Administrator', 'Runs the clinic, CAS and state office applications');

INSERT INTO ROLEPERMISSION (PERMISSIONID, ROLEID) VALUES (1, 1);
INSERT INTO ROLEPERMISSION (PERMISSIONID, ROLEID) VALUES (2, 1);
INSERT INTO ROLEPERMISSION (PERMISSIONID, ROLEID) VALUES (3, 1);

-- The user, with the role at the clinic and at the state office.
INSERT INTO USERPROFILE (USERID, PASSWORD, FIRSTNAME, LASTNAME, MIDDLEINITIAL, INACTIVEDATE, Active, PARTLISTVIEWDEFAULT, PASSWORDSETDATE, PwdChangeNextLogin, PwdExpires, LockedOut, SetLockedOutDtTm) VALUES ('clinic1', 'NIWKYCedHPpj4WC8fRE+UA==', 'Clara', 'Clinic', 'C', '2099-12-31', 'N', 'C', '2024-01-01', 'N', 'N', 'N', 'N');

INSERT INTO USERLOCATIONROLE (LOCATIONID, ROLEID, USERID) VALUES (2, 1, 'clinic1');
INSERT INTO USERLOCATIONROLE (LOCATIONID, ROLEID, USERID) VALUES (1, 1, 'clinic1');

INSERT INTO V_STAFFINGASSIGNMENTS (USERID, LOCATIONID, CLINICNAME, ROLEID, ROLENAME) VALUES ('clinic1', 2, 'Central Clinic', 1, 'Clinic Administrator');

-- Password, lockout and session rules.
INSERT INTO SecuritySettings (SecuritySettingsID, PwdMinimumLength, PwdExpiresAfterDays, PwdCannotReuseLast, PwdFormatUpper, PwdFormatLower, PwdFormatNumeric, PwdFormatSpecialCharacters, PwdDictionaryCheck, PwdDefaultType, PwdResetValue, LockoutAfterAttempts, LockoutMinutes, UserSessionTimeoutMinutes) VALUES (1, 8, 90, 5, 'Y', 'Y', 'Y', 'N', 'N', 'G', 'Reset2024!', 3, 15, 30);

-- The reference tables a workstation copies into its local reference data (LocalData) at login.
INSERT INTO REFERENCETABLECATALOG (REFERENCETABLECATALOGID, MODIFYDTTM) VALUES ('StateBusinessRules', '2024-01-01');
INSERT INTO REFERENCETABLECATALOG (REFERENCETABLECATALOGID, MODIFYDTTM) VALUES ('Agency', '2024-01-01');
INSERT INTO REFERENCETABLECATALOG (REFERENCETABLECATALOGID, MODIFYDTTM) VALUES ('ServiceSite', '2024-01-01');

-- The state business rules the start reads.
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('UseLocalMIMETOServer', 'Y', 'Clinics work on local (MIMETO) servers');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('STATEOFFICEAGENCYID', '000', 'The agency of the state office');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('STATEOFFICECLINICID', '000', 'The clinic id of the state office');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('ExternalIDName', 'State WIC ID', 'What the participant id is called');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('ExternalUpdatesEnabled', 'N', 'Participant updates from an external system');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('UsesBatchIssuance', 'N', 'Benefits are issued in batches');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('LogonOnlyValidExternally', 'N', 'Users log on here, not only on the external site');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('UserIdMinLength', '6', 'Shortest user id');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('UserIdMaxLength', '10', 'Longest user id');

-- ParticipantList (030) searches and prescreening: the most rows a participant search returns (055
-- ParticipantSearch sets it as the row limit; the list trims to it), and whether the prescreen checks for
-- potential duplicates before saving a new applicant and may copy the applicant's demographics to the match.
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('MAX_SEARCH_ROWS_RETURNED', '500', 'Most rows a participant search returns');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('SHOWDUPPARTICIPANT', 'Y', 'Prescreening shows potential duplicate participants');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('SAVDUPDEMOGRAPHICS', 'Y', 'A chosen duplicate may take the applicant''s household demographics');

-- ParticipantFolder (011) notes: whether a note must name a subject (055 HealthNote.Verify, 061
-- frmCreateHealthNote; no).
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('CLN_INCLUDENOTESSUBJECT', 'N', 'Notes carry a subject');

-- The note types (dictionary NOTETYPE; 055 HealthNote.Verify checks a note's type against it, 061 frmNotes files
-- notes by these codes): SOAP, general and breastfeeding notes staff write, and system notes the programs write
-- (hidden: not offered to staff, valid for system notes).
INSERT INTO REFERENCEDICTIONARY (CATEGORY, EXTERNALID, DESCRIPTION, SORTVALUE, ACTIVE, SYSTEMDEFINED, HIDDEN) VALUES ('NOTETYPE', '0', 'SOAP', 1, 'Y', 'Y', 'N');
INSERT INTO REFERENCEDICTIONARY (CATEGORY, EXTERNALID, DESCRIPTION, SORTVALUE, ACTIVE, SYSTEMDEFINED, HIDDEN) VALUES ('NOTETYPE', '1', 'General', 2, 'Y', 'Y', 'N');
INSERT INTO REFERENCEDICTIONARY (CATEGORY, EXTERNALID, DESCRIPTION, SORTVALUE, ACTIVE, SYSTEMDEFINED, HIDDEN) VALUES ('NOTETYPE', '2', 'Breastfeeding', 3, 'Y', 'Y', 'N');
INSERT INTO REFERENCEDICTIONARY (CATEGORY, EXTERNALID, DESCRIPTION, SORTVALUE, ACTIVE, SYSTEMDEFINED, HIDDEN) VALUES ('NOTETYPE', '3', 'System', 4, 'Y', 'Y', 'Y');

-- The heading of the state's reports (053 BusinessRules.GetReportHeading, 044 CaseLoadReportBase, 059
-- VendorReportingBase): the rule's DESCRIPTION is the heading.
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('REPORTHEADING', 'Y', 'Test State WIC Program');

-- The ages (in whole years) a member's WIC category must fit (055 Member.Verify / IsWicStatusValidForAge and
-- DetermineWicStatus, when the prescreen saves a new applicant and when the folder saves a member): a child is 1
-- through the maximum child age (4 ends the category at the fifth birthday); a pregnant, breastfeeding or
-- postpartum woman is from the minimum to the maximum woman age.
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('MAXIMUMCHILDAGE', '4', 'Oldest age in years of a WIC child');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('MINIMUMWOMANAGE', '10', 'Youngest age in years of a WIC woman');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('MAXIMUMWOMANAGE', '55', 'Oldest age in years of a WIC woman');

-- ParticipantFolder (011) saving a participant (055 ParticipantManager.SaveParticipant): whether a member's proof
-- of residency is copied to the other members of the household (SaveResidencyProofforHousehold); no.
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('ENABLECOPYRESIDENCY', 'N', 'Proof of residency is copied to the household');

-- ParticipantFolder (011) Issue Benefits (frmParticipantFolder IssueChecks, 009 CheckPrinter/CheckProcess): whether
-- the check printer's tray is taken from the printer set-up the state keeps on the server (Y) rather than from the
-- workstation's default benefit printer; no.
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('CHEQUE_PRINTERNAME_TRAY_OVERRIDE', 'N', 'Check printer tray from the state printer set-up');

-- NonWicWomanList (019): the states the outreach woman's mailing address and the list's search offer (dictionary
-- STATE, 019 NonWicWomanList.GetStates; the forms preselect the state profile's STATECD): the test state.
INSERT INTO REFERENCEDICTIONARY (CATEGORY, EXTERNALID, DESCRIPTION, SORTVALUE, ACTIVE, SYSTEMDEFINED, HIDDEN) VALUES ('STATE', 'ZZ', 'Test State', 1, 'Y', 'Y', 'N');

-- NonWicWomanList (019), the WIC outreach breast-pump loaner programme: its features (056 FeatureTypeEnum
-- ftWicOutreach_*) held with full access by the clinic role. The program starts only with Delegate or Admin access to
-- the outreach woman feature (019 Startup: NonWicWomanListProgram); issuing breastfeeding items needs the issue feature
-- (frmNonWicWomanList: OtherBPIIssuance, 028 frmIssuance: ISSUE_BFITEMS_VALUE) and the history its own
-- (OtherBPIIssuanceHistory). OR IGNORE: another job may hold the same features.
INSERT OR IGNORE INTO FEATURE (FEATUREID, DESCRIPTION, FEATUREGROUP) VALUES (810, 'WIC Outreach Loaner Program', 'WIC Outreach');
INSERT OR IGNORE INTO FEATURE (FEATUREID, DESCRIPTION, FEATUREGROUP) VALUES (811, 'WIC Outreach Woman', 'WIC Outreach');
INSERT OR IGNORE INTO FEATURE (FEATUREID, DESCRIPTION, FEATUREGROUP) VALUES (812, 'Issue Breastfeeding Items', 'WIC Outreach');
INSERT OR IGNORE INTO FEATURE (FEATUREID, DESCRIPTION, FEATUREGROUP) VALUES (813, 'Breastpump Issuance History', 'WIC Outreach');
INSERT OR IGNORE INTO PERMISSION (PERMISSIONID, ACCESSLEVELID, FEATUREID) VALUES (810, 4, 810);
INSERT OR IGNORE INTO PERMISSION (PERMISSIONID, ACCESSLEVELID, FEATUREID) VALUES (811, 4, 811);
INSERT OR IGNORE INTO PERMISSION (PERMISSIONID, ACCESSLEVELID, FEATUREID) VALUES (812, 4, 812);
INSERT OR IGNORE INTO PERMISSION (PERMISSIONID, ACCESSLEVELID, FEATUREID) VALUES (813, 4, 813);
INSERT OR IGNORE INTO ROLEPERMISSION (PERMISSIONID, ROLEID) VALUES (810, 1);
INSERT OR IGNORE INTO ROLEPERMISSION (PERMISSIONID, ROLEID) VALUES (811, 1);
INSERT OR IGNORE INTO ROLEPERMISSION (PERMISSIONID, ROLEID) VALUES (812, 1);
INSERT OR IGNORE INTO ROLEPERMISSION (PERMISSIONID, ROLEID) VALUES (813, 1);

-- Appointments (P4): the caption the scheduling window (005 frmAppointmentScheduling, at the end of its load)
-- shows over the participant's medical update date (053 BusinessRules.GetClnMedicalUpdateLabelValue, which fails
-- when the rule is missing, so the window reports an error on every open).
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('CLN_MedicalUpdateLabel', 'Medical Update', 'Caption of the medical update date when scheduling');

-- F2 Certify a participant (045 frmCertifyApplicant, 062 frmCertificationRiskFactors / frmCPAFollowup, 055
-- ParticipantManager), what a certification needs at every clinic.
-- The certification's end date (055 Participant.DetermineCertEndDate, shown and saved by frmCertifyApplicant): a child
-- is certified for 12 months; an infant to the first birthday when certified before six months of age, otherwise for
-- 6 months; no recertification of infants shortly before the first birthday; the end date is not moved to the end of
-- the month or back off a weekend (CERTTOMONTHEND, ENDCERTBEFOREWEEKEND). Mid-certification assessments (frmCertifyApplicant: CreateMidCertificationRecord
-- for certifications longer than six months, an infant's due after 6 months) are created; the certification notice is
-- offered as a choice, not printed automatically.
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('CLN_CHILDCERTLENGTH', '12', 'Months a child is certified for');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('CERTTOMONTHEND', 'N', 'Certifications run to the end of the month');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('ENDCERTBEFOREWEEKEND', 'N', 'Certifications end before a weekend');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('1YRINFANTCERT', 'Y', 'Infants under six months are certified to the first birthday');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('CLN_INFANTCERTLENGTH', '6', 'Months an infant is certified for');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('CLN_INFANTRECERTBEFORE1STBIRTHDAY', 'N', 'Infants are recertified in the 30 days before the first birthday');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('CreateMCAs', 'Y', 'Mid-certification assessments are created at certification');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('CLN_InfantAgeMCADueInMonths', '6', 'Months after certification an infant mid-certification assessment is due');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('CERT_NOTICE_AUTOMATICPRINT', 'N', 'The certification notice is printed without asking');

-- F2 system-assigned risk factors (055 ParticipantManager.SaveRiskFactors/AddRiskFactors, the guided script's risk
-- factor step, e.g. a pregnant woman's weight gain: CheckForLowMaternalWeightGain and the 133 check): the pre-pregnancy
-- height is asked, not hidden, and weight gain is judged from the latest measurement, not the two most recent.
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('HIDE_PREPREGNANCY_HEIGHT', 'N', 'The pre-pregnancy height is not asked');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('UseTwoMostRecentMesurementsRF131P', 'N', 'Low maternal weight gain (131) is judged from the two most recent measurements');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('UseTwoMostRecentMesurementsRF133P', 'N', 'High maternal weight gain (133) is judged from the two most recent measurements');

-- F2 risk factors (062 frmCertificationRiskFactors and ctlRiskFactors read RISKFACTORREFERENCE by WIC category, age
-- category, the amount of breastfeeding of the woman's or infant's infants ('4' = none, also when there are none) and
-- dates; 055 ParticipantUtils.GetAgeCategory reads AGECATEGORY): one age category per WIC category (infants in months,
-- others in years), and for each category a few nutrition risks a CPA assigns, with its priority (P, B and I priority
-- 1 medical risks, C 3, N 6; dietary risk 401 P/B/I 4, C 5, N 6; the default food package priority the same);
-- failure to thrive (134) marks the certification high risk.
INSERT INTO AGECATEGORY (AGECATEGORYID, WICSTATUS, DESCRIPTION, AGEMETHOD, MINAGE, MAXAGE, SORTVALUE, ACTIVE) VALUES ('1', 'I', 'Infant', 'M', 0, 11, 1, 'Y');
INSERT INTO AGECATEGORY (AGECATEGORYID, WICSTATUS, DESCRIPTION, AGEMETHOD, MINAGE, MAXAGE, SORTVALUE, ACTIVE) VALUES ('1', 'C', 'Child', 'Y', 1, 4, 1, 'Y');
INSERT INTO AGECATEGORY (AGECATEGORYID, WICSTATUS, DESCRIPTION, AGEMETHOD, MINAGE, MAXAGE, SORTVALUE, ACTIVE) VALUES ('1', 'P', 'Pregnant woman', 'Y', 10, 55, 1, 'Y');
INSERT INTO AGECATEGORY (AGECATEGORYID, WICSTATUS, DESCRIPTION, AGEMETHOD, MINAGE, MAXAGE, SORTVALUE, ACTIVE) VALUES ('1', 'B', 'Breastfeeding woman', 'Y', 10, 55, 1, 'Y');
INSERT INTO AGECATEGORY (AGECATEGORYID, WICSTATUS, DESCRIPTION, AGEMETHOD, MINAGE, MAXAGE, SORTVALUE, ACTIVE) VALUES ('1', 'N', 'Postpartum woman', 'Y', 10, 55, 1, 'Y');
INSERT INTO RISKFACTORREFERENCE (RISKFACTORID, WICSTATUS, AGECATEGORYID, AMOUNTBREASTFEEDING, AmountBreastfeeding2, PRIORITY, DFPPRIORITY, HIGHRISK, DESCRIPTION, ASSIGNMENTMETHOD, EFFECTIVEDATE, EXPIRATIONDATE) VALUES ('331', 'P', '1', '4', '4', '1', '1', 'N', 'Pregnancy at a young age', 'C', '2000-01-01', '2099-12-31');
INSERT INTO RISKFACTORREFERENCE (RISKFACTORID, WICSTATUS, AGECATEGORYID, AMOUNTBREASTFEEDING, AmountBreastfeeding2, PRIORITY, DFPPRIORITY, HIGHRISK, DESCRIPTION, ASSIGNMENTMETHOD, EFFECTIVEDATE, EXPIRATIONDATE) VALUES ('201', 'P', '1', '4', '4', '1', '1', 'N', 'Low hematocrit or hemoglobin', 'C', '2000-01-01', '2099-12-31');
INSERT INTO RISKFACTORREFERENCE (RISKFACTORID, WICSTATUS, AGECATEGORYID, AMOUNTBREASTFEEDING, AmountBreastfeeding2, PRIORITY, DFPPRIORITY, HIGHRISK, DESCRIPTION, ASSIGNMENTMETHOD, EFFECTIVEDATE, EXPIRATIONDATE) VALUES ('401', 'P', '1', '4', '4', '4', '4', 'N', 'Failure to meet dietary guidelines', 'C', '2000-01-01', '2099-12-31');
INSERT INTO RISKFACTORREFERENCE (RISKFACTORID, WICSTATUS, AGECATEGORYID, AMOUNTBREASTFEEDING, AmountBreastfeeding2, PRIORITY, DFPPRIORITY, HIGHRISK, DESCRIPTION, ASSIGNMENTMETHOD, EFFECTIVEDATE, EXPIRATIONDATE) VALUES ('201', 'B', '1', '1', '4', '1', '1', 'N', 'Low hematocrit or hemoglobin', 'C', '2000-01-01', '2099-12-31');
INSERT INTO RISKFACTORREFERENCE (RISKFACTORID, WICSTATUS, AGECATEGORYID, AMOUNTBREASTFEEDING, AmountBreastfeeding2, PRIORITY, DFPPRIORITY, HIGHRISK, DESCRIPTION, ASSIGNMENTMETHOD, EFFECTIVEDATE, EXPIRATIONDATE) VALUES ('201', 'B', '1', '2', '4', '1', '1', 'N', 'Low hematocrit or hemoglobin', 'C', '2000-01-01', '2099-12-31');
INSERT INTO RISKFACTORREFERENCE (RISKFACTORID, WICSTATUS, AGECATEGORYID, AMOUNTBREASTFEEDING, AmountBreastfeeding2, PRIORITY, DFPPRIORITY, HIGHRISK, DESCRIPTION, ASSIGNMENTMETHOD, EFFECTIVEDATE, EXPIRATIONDATE) VALUES ('201', 'B', '1', '4', '4', '1', '1', 'N', 'Low hematocrit or hemoglobin', 'C', '2000-01-01', '2099-12-31');
INSERT INTO RISKFACTORREFERENCE (RISKFACTORID, WICSTATUS, AGECATEGORYID, AMOUNTBREASTFEEDING, AmountBreastfeeding2, PRIORITY, DFPPRIORITY, HIGHRISK, DESCRIPTION, ASSIGNMENTMETHOD, EFFECTIVEDATE, EXPIRATIONDATE) VALUES ('401', 'B', '1', '1', '4', '4', '4', 'N', 'Failure to meet dietary guidelines', 'C', '2000-01-01', '2099-12-31');
INSERT INTO RISKFACTORREFERENCE (RISKFACTORID, WICSTATUS, AGECATEGORYID, AMOUNTBREASTFEEDING, AmountBreastfeeding2, PRIORITY, DFPPRIORITY, HIGHRISK, DESCRIPTION, ASSIGNMENTMETHOD, EFFECTIVEDATE, EXPIRATIONDATE) VALUES ('401', 'B', '1', '2', '4', '4', '4', 'N', 'Failure to meet dietary guidelines', 'C', '2000-01-01', '2099-12-31');
INSERT INTO RISKFACTORREFERENCE (RISKFACTORID, WICSTATUS, AGECATEGORYID, AMOUNTBREASTFEEDING, AmountBreastfeeding2, PRIORITY, DFPPRIORITY, HIGHRISK, DESCRIPTION, ASSIGNMENTMETHOD, EFFECTIVEDATE, EXPIRATIONDATE) VALUES ('401', 'B', '1', '4', '4', '4', '4', 'N', 'Failure to meet dietary guidelines', 'C', '2000-01-01', '2099-12-31');
INSERT INTO RISKFACTORREFERENCE (RISKFACTORID, WICSTATUS, AGECATEGORYID, AMOUNTBREASTFEEDING, AmountBreastfeeding2, PRIORITY, DFPPRIORITY, HIGHRISK, DESCRIPTION, ASSIGNMENTMETHOD, EFFECTIVEDATE, EXPIRATIONDATE) VALUES ('201', 'N', '1', '4', '4', '6', '6', 'N', 'Low hematocrit or hemoglobin', 'C', '2000-01-01', '2099-12-31');
INSERT INTO RISKFACTORREFERENCE (RISKFACTORID, WICSTATUS, AGECATEGORYID, AMOUNTBREASTFEEDING, AmountBreastfeeding2, PRIORITY, DFPPRIORITY, HIGHRISK, DESCRIPTION, ASSIGNMENTMETHOD, EFFECTIVEDATE, EXPIRATIONDATE) VALUES ('401', 'N', '1', '4', '4', '6', '6', 'N', 'Failure to meet dietary guidelines', 'C', '2000-01-01', '2099-12-31');
INSERT INTO RISKFACTORREFERENCE (RISKFACTORID, WICSTATUS, AGECATEGORYID, AMOUNTBREASTFEEDING, AmountBreastfeeding2, PRIORITY, DFPPRIORITY, HIGHRISK, DESCRIPTION, ASSIGNMENTMETHOD, EFFECTIVEDATE, EXPIRATIONDATE) VALUES ('134', 'I', '1', '1', '4', '1', '1', 'Y', 'Failure to thrive', 'C', '2000-01-01', '2099-12-31');
INSERT INTO RISKFACTORREFERENCE (RISKFACTORID, WICSTATUS, AGECATEGORYID, AMOUNTBREASTFEEDING, AmountBreastfeeding2, PRIORITY, DFPPRIORITY, HIGHRISK, DESCRIPTION, ASSIGNMENTMETHOD, EFFECTIVEDATE, EXPIRATIONDATE) VALUES ('134', 'I', '1', '2', '4', '1', '1', 'Y', 'Failure to thrive', 'C', '2000-01-01', '2099-12-31');
INSERT INTO RISKFACTORREFERENCE (RISKFACTORID, WICSTATUS, AGECATEGORYID, AMOUNTBREASTFEEDING, AmountBreastfeeding2, PRIORITY, DFPPRIORITY, HIGHRISK, DESCRIPTION, ASSIGNMENTMETHOD, EFFECTIVEDATE, EXPIRATIONDATE) VALUES ('134', 'I', '1', '4', '4', '1', '1', 'Y', 'Failure to thrive', 'C', '2000-01-01', '2099-12-31');
INSERT INTO RISKFACTORREFERENCE (RISKFACTORID, WICSTATUS, AGECATEGORYID, AMOUNTBREASTFEEDING, AmountBreastfeeding2, PRIORITY, DFPPRIORITY, HIGHRISK, DESCRIPTION, ASSIGNMENTMETHOD, EFFECTIVEDATE, EXPIRATIONDATE) VALUES ('401', 'I', '1', '1', '4', '4', '4', 'N', 'Failure to meet dietary guidelines', 'C', '2000-01-01', '2099-12-31');
INSERT INTO RISKFACTORREFERENCE (RISKFACTORID, WICSTATUS, AGECATEGORYID, AMOUNTBREASTFEEDING, AmountBreastfeeding2, PRIORITY, DFPPRIORITY, HIGHRISK, DESCRIPTION, ASSIGNMENTMETHOD, EFFECTIVEDATE, EXPIRATIONDATE) VALUES ('401', 'I', '1', '2', '4', '4', '4', 'N', 'Failure to meet dietary guidelines', 'C', '2000-01-01', '2099-12-31');
INSERT INTO RISKFACTORREFERENCE (RISKFACTORID, WICSTATUS, AGECATEGORYID, AMOUNTBREASTFEEDING, AmountBreastfeeding2, PRIORITY, DFPPRIORITY, HIGHRISK, DESCRIPTION, ASSIGNMENTMETHOD, EFFECTIVEDATE, EXPIRATIONDATE) VALUES ('401', 'I', '1', '4', '4', '4', '4', 'N', 'Failure to meet dietary guidelines', 'C', '2000-01-01', '2099-12-31');
INSERT INTO RISKFACTORREFERENCE (RISKFACTORID, WICSTATUS, AGECATEGORYID, AMOUNTBREASTFEEDING, AmountBreastfeeding2, PRIORITY, DFPPRIORITY, HIGHRISK, DESCRIPTION, ASSIGNMENTMETHOD, EFFECTIVEDATE, EXPIRATIONDATE) VALUES ('134', 'C', '1', '4', '4', '3', '3', 'Y', 'Failure to thrive', 'C', '2000-01-01', '2099-12-31');
INSERT INTO RISKFACTORREFERENCE (RISKFACTORID, WICSTATUS, AGECATEGORYID, AMOUNTBREASTFEEDING, AmountBreastfeeding2, PRIORITY, DFPPRIORITY, HIGHRISK, DESCRIPTION, ASSIGNMENTMETHOD, EFFECTIVEDATE, EXPIRATIONDATE) VALUES ('201', 'C', '1', '4', '4', '3', '3', 'N', 'Low hematocrit or hemoglobin', 'C', '2000-01-01', '2099-12-31');
INSERT INTO RISKFACTORREFERENCE (RISKFACTORID, WICSTATUS, AGECATEGORYID, AMOUNTBREASTFEEDING, AmountBreastfeeding2, PRIORITY, DFPPRIORITY, HIGHRISK, DESCRIPTION, ASSIGNMENTMETHOD, EFFECTIVEDATE, EXPIRATIONDATE) VALUES ('401', 'C', '1', '4', '4', '5', '5', 'N', 'Failure to meet dietary guidelines', 'C', '2000-01-01', '2099-12-31');

-- The languages (dictionary LANGUAGE): the clinic's default language (SERVICESITE.DEFAULTLANGUAGE 'E' above), a
-- household's preferred language and a group class's language read their descriptions here; the day's schedule
-- (043 CalendarManager.GetSchedules, 005 frmViewAppointments) lists a class's enrollments only through this join.
INSERT INTO REFERENCEDICTIONARY (CATEGORY, EXTERNALID, DESCRIPTION, SORTVALUE, ACTIVE, SYSTEMDEFINED, HIDDEN) VALUES ('LANGUAGE', 'E', 'English', 1, 'Y', 'Y', 'N');

-- ParticipantFolder (011) issuing food benefits (F5: IssueChecks -> 009 frmChecksIssuance -> CheckProcess
-- GetQualifiedMembers / DetermineBenefits / DistributeFoodInstrumentsForHousehold / PrepareForPrint, frmCaptureSignature;
-- the rules 009 BenefitvalidatorBase.InitializeBusinessRules reads, and the check print's): a plain working set for
-- this workstation, not a state's configuration. Benefits go by calendar month (BenefitDateMonthly): a set runs from
-- the first of the month (printed) or today to the month's last day and is valid through that day (no extra
-- expiration days); the next month's set can be issued only from the current set's last day on (no future months;
-- the issue message's "27" is the product's text, not this value). The package-by-days limits are all 0: every set is
-- a full package except one issued on the last day of its month (a quarter package, an infant's a half one). Nobody
-- needs an education contact or a blood-work note first, there is no extra initial month-to-month set and no voucher
-- split; the check's bank fields are zero placeholders (no bank set up here), with no overlay macro and no check digit.
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('CLN_BenefitsStartOnFirstDayOfMonth', 'Y', 'Benefits are issued by calendar month, starting on the first day of the month');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('CLN_PromptForPFDTUAdjustment', 'N', 'Staff are not asked to adjust the printed first day to use');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('CLN_CreateInitialMonthToMonthBenefit', 'N', 'No extra month-to-month set in the certification''s first month');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('CLN_SuggestLastBenefitForChildren', 'N', 'No last benefit is suggested for a child leaving the program');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('CLN_AllowFutureBenefitsWithinDays', '0', 'Days before the last day to use that the next benefits may be issued (no future months)');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('FI_EXPIRATION_DAYS', '0', 'Days after the last day to use that a food instrument expires');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('EDCONTACTFORFI_INDIVCOUNT', '0', 'Individual education contacts a high-risk participant needs before benefits (0: none)');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('VOUCHERSPERPERIOD', '0', 'Vouchers per WIC month for voucher issuance (0: not limited)');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('I_MAX_DAYS_HALF_PACKAGE', '0', 'Infant: longest benefit period, in days after its first day to use, that gets a half package');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('I_MAX_DAYS_THREE_QUARTER_PACKAGE', '0', 'Infant: longest benefit period, in days after its first day to use, that gets a three-quarter package');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('P_MAX_DAYS_QUARTER_PACKAGE', '0', 'Pregnant: longest benefit period, in days after its first day to use, that gets a quarter package');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('P_MAX_DAYS_HALF_PACKAGE', '0', 'Pregnant: longest benefit period, in days after its first day to use, that gets a half package');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('P_MAX_DAYS_THREE_QUARTER_PACKAGE', '0', 'Pregnant: longest benefit period, in days after its first day to use, that gets a three-quarter package');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('B_MAX_DAYS_QUARTER_PACKAGE', '0', 'Breastfeeding: longest benefit period, in days after its first day to use, that gets a quarter package');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('B_MAX_DAYS_HALF_PACKAGE', '0', 'Breastfeeding: longest benefit period, in days after its first day to use, that gets a half package');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('B_MAX_DAYS_THREE_QUARTER_PACKAGE', '0', 'Breastfeeding: longest benefit period, in days after its first day to use, that gets a three-quarter package');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('N_MAX_DAYS_QUARTER_PACKAGE', '0', 'Non-breastfeeding: longest benefit period, in days after its first day to use, that gets a quarter package');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('N_MAX_DAYS_HALF_PACKAGE', '0', 'Non-breastfeeding: longest benefit period, in days after its first day to use, that gets a half package');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('N_MAX_DAYS_THREE_QUARTER_PACKAGE', '0', 'Non-breastfeeding: longest benefit period, in days after its first day to use, that gets a three-quarter package');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('C_MAX_DAYS_QUARTER_PACKAGE', '0', 'Child: longest benefit period, in days after its first day to use, that gets a quarter package');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('C_MAX_DAYS_HALF_PACKAGE', '0', 'Child: longest benefit period, in days after its first day to use, that gets a half package');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('C_MAX_DAYS_THREE_QUARTER_PACKAGE', '0', 'Child: longest benefit period, in days after its first day to use, that gets a three-quarter package');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('BWRequireNote', 'N', 'Issuing with delayed blood work needs no note');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('BWIssuanceLimit', '0', 'Issuances allowed while blood work is delayed, when a note is required');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('PENDINGRESIDENCYPROOFVALUE', 'P', 'Residency proof code meaning proof is pending');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('TRANSIT', '000000000', 'Bank transit (routing) number printed on checks (placeholder: no bank set up)');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('ONUS', '0000000000', 'On-us (account) field printed on checks (placeholder: no bank set up)');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('IncludeCheckDigit', 'N', 'Check serial numbers carry no check digit');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('CLN_UseCrystalReportCheckLayout', 'N', 'Checks print as PCL straight to the printer, not through the Crystal layout');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('CHECKOVERLAYID', '0', 'PCL overlay (form) macro printed under each check (0: none)');
INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('CREATEGENERALNOTEWHENMAILINGCHECKS', 'N', 'No general note is written when checks are mailed');

-- Breastfeeding counselor contact topics (028 frmContact lists them from LocalReferenceData BFCONTACTTOPIC; a contact's
-- topics, BFCOUNSELORCONTACTTOPIC, point at them; frmContactHistory names each topic by them).
INSERT INTO BFCONTACTTOPIC (BFCONTACTTOPICID, DESCRIPTION, ACTIVE) VALUES (1, 'Latch and positioning', 'Y');
INSERT INTO BFCONTACTTOPIC (BFCONTACTTOPICID, DESCRIPTION, ACTIVE) VALUES (2, 'Milk supply', 'Y');
INSERT INTO BFCONTACTTOPIC (BFCONTACTTOPICID, DESCRIPTION, ACTIVE) VALUES (3, 'Returning to work or school', 'Y');
INSERT INTO BFCONTACTTOPIC (BFCONTACTTOPICID, DESCRIPTION, ACTIVE) VALUES (4, 'Breast pump use', 'Y');
-- Inventory item statuses (Dictionary INVITEMSTATUS = BreastpumpDisposition/InventoryDisposition; 051 InventoryManager
-- writes C consigned, I issued, X retired; frmManageConsignedBreastpumps filters and shows the disposition by them).
INSERT INTO REFERENCEDICTIONARY (CATEGORY, EXTERNALID, DESCRIPTION, SORTVALUE, ACTIVE, SYSTEMDEFINED, HIDDEN) VALUES ('INVITEMSTATUS', 'C', 'Consigned', 1, 'Y', 'Y', 'N');
INSERT INTO REFERENCEDICTIONARY (CATEGORY, EXTERNALID, DESCRIPTION, SORTVALUE, ACTIVE, SYSTEMDEFINED, HIDDEN) VALUES ('INVITEMSTATUS', 'I', 'Issued', 2, 'Y', 'Y', 'N');
INSERT INTO REFERENCEDICTIONARY (CATEGORY, EXTERNALID, DESCRIPTION, SORTVALUE, ACTIVE, SYSTEMDEFINED, HIDDEN) VALUES ('INVITEMSTATUS', 'X', 'Retired', 3, 'Y', 'Y', 'N');

-- The reasons a benefit is voided (dictionary VOIDREASON; 009 frmConfirmChecks offers them in Void mode and requires
-- one, FoodInstrumentsManager.VoidFoodInstrument stores its code in FOODINSTRUMENT.VOIDREASON, one character).
INSERT INTO REFERENCEDICTIONARY (CATEGORY, EXTERNALID, DESCRIPTION, SORTVALUE, ACTIVE, SYSTEMDEFINED, HIDDEN) VALUES ('VOIDREASON', '1', 'Printed in error', 1, 'Y', 'N', 'N');
INSERT INTO REFERENCEDICTIONARY (CATEGORY, EXTERNALID, DESCRIPTION, SORTVALUE, ACTIVE, SYSTEMDEFINED, HIDDEN) VALUES ('VOIDREASON', '2', 'Damaged', 2, 'Y', 'N', 'N');
INSERT INTO REFERENCEDICTIONARY (CATEGORY, EXTERNALID, DESCRIPTION, SORTVALUE, ACTIVE, SYSTEMDEFINED, HIDDEN) VALUES ('VOIDREASON', '3', 'Returned by participant', 3, 'Y', 'N', 'N');
INSERT INTO REFERENCEDICTIONARY (CATEGORY, EXTERNALID, DESCRIPTION, SORTVALUE, ACTIVE, SYSTEMDEFINED, HIDDEN) VALUES ('VOIDREASON', '9', 'Other', 4, 'Y', 'N', 'N');

-- The reasons a member moves to another household (dictionary HSHLDCHRSN; 062 frmHouseholdSelect offers them and
-- requires one when staff change a member's household ID, 055 ParticipantManager.SaveHouseholdChange stores the code
-- in the household ID change row's CHANGEREASON, one character).
INSERT INTO REFERENCEDICTIONARY (CATEGORY, EXTERNALID, DESCRIPTION, SORTVALUE, ACTIVE, SYSTEMDEFINED, HIDDEN) VALUES ('HSHLDCHRSN', '1', 'Moved', 1, 'Y', 'N', 'N');
INSERT INTO REFERENCEDICTIONARY (CATEGORY, EXTERNALID, DESCRIPTION, SORTVALUE, ACTIVE, SYSTEMDEFINED, HIDDEN) VALUES ('HSHLDCHRSN', '2', 'Custody change', 2, 'Y', 'N', 'N');
INSERT INTO REFERENCEDICTIONARY (CATEGORY, EXTERNALID, DESCRIPTION, SORTVALUE, ACTIVE, SYSTEMDEFINED, HIDDEN) VALUES ('HSHLDCHRSN', '3', 'Entered in error', 3, 'Y', 'N', 'N');

-- DuplicateParticipantConfiguration: the state's tests for potential duplicate participants (055
-- DuplicateParticipantFinder4 / DuplicateParticipantComparer, 062 frmPotentialDuplicateParticipants shows the
-- IncludeInDisplay ones as columns). FieldCriteriaID is the column's position in uspGetDuplicateParticipantData:
-- 4 LASTNAME and 2 FIRSTNAME by sound (letters only), 1 DATEOFBIRTH the same day, 22 GENDER the same code.
INSERT INTO DuplicateParticipantConfiguration (FieldCriteriaID, DisplayName, TableName, ColumnName, DataType, IncludeInDisplay, SortOrder, IncludeInCompare, CharacterMatchLimit, DateMatchVariance, RemoveSpacesAndSpecial, TypeOfCompare) VALUES (4, 'Last Name', 'MEMBER', 'LASTNAME', 'String', 'Y', 1, 'Y', NULL, NULL, 'Y', 'Soundex');
INSERT INTO DuplicateParticipantConfiguration (FieldCriteriaID, DisplayName, TableName, ColumnName, DataType, IncludeInDisplay, SortOrder, IncludeInCompare, CharacterMatchLimit, DateMatchVariance, RemoveSpacesAndSpecial, TypeOfCompare) VALUES (2, 'First Name', 'MEMBER', 'FIRSTNAME', 'String', 'Y', 2, 'Y', NULL, NULL, 'Y', 'Soundex');
INSERT INTO DuplicateParticipantConfiguration (FieldCriteriaID, DisplayName, TableName, ColumnName, DataType, IncludeInDisplay, SortOrder, IncludeInCompare, CharacterMatchLimit, DateMatchVariance, RemoveSpacesAndSpecial, TypeOfCompare) VALUES (1, 'Date of Birth', 'MEMBER', 'DATEOFBIRTH', 'Date', 'Y', 3, 'Y', NULL, 0, 'N', 'Exact');
INSERT INTO DuplicateParticipantConfiguration (FieldCriteriaID, DisplayName, TableName, ColumnName, DataType, IncludeInDisplay, SortOrder, IncludeInCompare, CharacterMatchLimit, DateMatchVariance, RemoveSpacesAndSpecial, TypeOfCompare) VALUES (22, 'Gender', 'MEMBER', 'GENDER', 'String', 'Y', 4, 'Y', NULL, NULL, 'N', 'Exact');
