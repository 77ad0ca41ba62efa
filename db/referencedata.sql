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
