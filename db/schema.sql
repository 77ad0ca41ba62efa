-- db/schema.sql: the WIC database. The SQL Server stand-in (stubs/SqlServer, SqlServerStandIn.exe) makes a
-- database file from this script when the file is missing. T-SQL table definitions that SQLite also takes; the
-- stand-in compares text columns without regard to case, as SQL Server's default collation does.
-- One table per TableName of the FieldMappings classes, with the columns, types and keys of the mapping.

-- SEQNUMBERS: the key table GetNextValue draws from; one row per KeyCode holding the last number handed out
-- (041 Mapping/SequenceNumberMapping.vb; it has no audit columns).
CREATE TABLE SEQNUMBERS (
    KEYCODE varchar(30) NOT NULL PRIMARY KEY,
    LASTNUMBERUSED int NOT NULL DEFAULT 0
);

-- Address (046 WIC/Common/Mapping/AddressMapping.vb; its county and municipality from 022 SystemManager.SaveAddress);
-- AddressID comes from GetNextValue 'Address'.
CREATE TABLE Address (
    AddressID int NOT NULL PRIMARY KEY,
    Address1 varchar(50) NULL,
    Address2 varchar(50) NULL,
    City varchar(30) NULL,
    StateCd varchar(2) NULL,
    ZIPCode varchar(9) NULL,
    LegalMunicipalityID varchar(4) NULL,
    CountyCd varchar(3) NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDtTm datetime NULL
);

-- STATEBUSINESSRULES (053 RALRIVEL/LocalCache/Mapping/StateBusinessRuleMapping.vb): the state's business rules,
-- read by WIC.LocalCache.BusinessRules by CATEGORYID.
CREATE TABLE STATEBUSINESSRULES (
    CATEGORYID varchar(50) NOT NULL PRIMARY KEY,
    VALUE varchar(255) NULL,
    DESCRIPTION varchar(255) NULL
);

-- INVENTORY, INVENTORYCONSIGNED, INVENTORYCONSIGNEDTRANS (051 WIC/Inventory/Mapping): breastfeeding equipment stock,
-- what is consigned to each location, and each consignment.
CREATE TABLE INVENTORY (
    INVENTORYID int NOT NULL PRIMARY KEY,
    PRODUCTID int NULL,
    MANAGEINVENTORYQTY varchar(1) NULL,
    QUANTITYINSTOCK int NULL,
    REORDERPOINT int NULL,
    INVENTORYCAPACITY int NULL,
    ISTRACKED varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL
);

CREATE TABLE INVENTORYCONSIGNED (
    INVENTORYID int NOT NULL,
    INVENTORYLOCATIONID int NOT NULL,
    QUANTITY int NULL,
    CREATEUSERID char(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID char(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (INVENTORYID, INVENTORYLOCATIONID)
);

CREATE TABLE INVENTORYCONSIGNEDTRANS (
    INVENTORYCONSIGNEDTRANSID int NOT NULL PRIMARY KEY,
    INVENTORYID int NULL,
    INVENTORYLOCATIONID int NULL,
    CONSIGNEDDTTM datetime NULL,
    QUANTITY int NULL,
    CREATEUSERID char(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID char(20) NULL,
    MODIFYDTTM datetime NULL
);

-- The tables below come from the FieldMappings classes of every part, grouped by the part of their mapping file(s).
-- Several mappings of one table (names compared without case) give the union of their columns. Types: DataType
-- Numeric gives int (decimal(18,2) for a Decimal property, float for Double), VarChar/Character give varchar(n)
-- (varchar(1) 'Y'/'N' for a Boolean property), DateTime gives datetime, Bool gives bit, Blob gives image. Keys are
-- the mapping's primary-key columns. Names of views (V_...) and list items over joins are tables here.

-- ======== 012_WICNonWicApp

-- NonWicNote: NonWicNoteMapping.vb
CREATE TABLE NonWicNote (
    NonWicNoteID int NOT NULL,
    NONWICWOMANID int NULL,
    TEXT varchar(4000) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (NonWicNoteID)
);

-- NonWicWoman: Mapping/NonWicWomanMapping.vb
CREATE TABLE NonWicWoman (
    NonWicWomanId int NOT NULL,
    LastName varchar(25) NULL,
    FirstName varchar(20) NULL,
    MiddleInitial varchar(1) NULL,
    MailAddress varchar(50) NULL,
    MailCity varchar(30) NULL,
    MailState varchar(2) NULL,
    MailZip varchar(9) NULL,
    Telephone1 varchar(10) NULL,
    CreateUserID varchar(20) NULL,
    CreateDTTM datetime NULL,
    ModifyUserId varchar(20) NULL,
    ModifyDTTM datetime NULL,
    PRIMARY KEY (NonWicWomanId)
);

-- NonWicWomanInfant: Mapping/NonWicInfantMapping.vb
CREATE TABLE NonWicWomanInfant (
    NONWICWOMANINFANTID int NOT NULL,
    NonWicWomanId int NOT NULL,
    LastName varchar(25) NULL,
    FirstName varchar(20) NULL,
    MiddleInitial varchar(1) NULL,
    DateOfBirth datetime NULL,
    CreateUserID varchar(20) NULL,
    CreateDTTM datetime NULL,
    ModifyUserId varchar(20) NULL,
    ModifyDTTM datetime NULL,
    PRIMARY KEY (NONWICWOMANINFANTID, NonWicWomanId)
);

-- ======== 022_WICUtilities

-- AGENCY: Mapping/AgencyMapping.vb
CREATE TABLE AGENCY (
    AGENCYID varchar(3) NOT NULL,
    FAIRHEARINGOFFICERNAME varchar(50) NULL,
    FAIRHEARINGOFFICERTELEPHONE varchar(10) NULL,
    NAME varchar(50) NULL,
    ADDRESS varchar(50) NULL,
    CITY varchar(30) NULL,
    ZIPCODE varchar(9) NULL,
    TELEPHONE varchar(20) NULL,
    RequireMedicalClinic varchar(1) NULL,
    RequireMedicalProvider varchar(1) NULL,
    HIDDENAGENCY varchar(1) NULL,
    STATEWIDE varchar(1) NULL,
    STATECD varchar(2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (AGENCYID)
);

-- COUNTY: Mapping/CountyMapping.vb
CREATE TABLE COUNTY (
    COUNTYCD varchar(3) NOT NULL,
    NAME varchar(30) NULL,
    FIPSCODE varchar(4) NULL,
    STATECD varchar(2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (COUNTYCD)
);

-- COUNTYCITYBYZIP: Mapping/CountyCityByZipMapping.vb
CREATE TABLE COUNTYCITYBYZIP (
    COUNTYCITYZIPID int NOT NULL,
    COUNTYCD varchar(3) NULL,
    LOCALMUNICIPALITYID varchar(9) NULL,
    ZIPCODE varchar(9) NOT NULL,
    STATECD varchar(2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (COUNTYCITYZIPID, ZIPCODE)
);

-- GRANTEECLINIC: Mapping/GranteeClinicMapping.vb
CREATE TABLE GRANTEECLINIC (
    GRANTEEID int NOT NULL,
    AGENCYID varchar(3) NOT NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (GRANTEEID, AGENCYID)
);

-- HIGHRISKVOLSCORE: Mapping/HighRiskVolumeScoreMapping.vb
CREATE TABLE HIGHRISKVOLSCORE (
    EFFECTIVEDATE datetime NOT NULL,
    VOLUMESCORE decimal(2,0) NOT NULL,
    LOWAMOUNT decimal(5,0) NULL,
    HIGHAMOUNT decimal(5,0) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (EFFECTIVEDATE, VOLUMESCORE)
);

-- LEGALMUNICIPALITY: Mapping/LegalMunicipalityMapping.vb
CREATE TABLE LEGALMUNICIPALITY (
    LEGALMUNICIPALITYID varchar(4) NOT NULL,
    COUNTYCD varchar(3) NULL,
    NAME varchar(30) NULL,
    MUNICIPALITYFIPSCODE varchar(5) NULL,
    ALTITUDEID varchar(2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (LEGALMUNICIPALITYID)
);

-- LOCALMUNICIPALITY: Mapping/LocalMunicipalityMapping.vb
CREATE TABLE LOCALMUNICIPALITY (
    LOCALMUNICIPALITYID varchar(4) NOT NULL,
    LEGALMUNICIPALITYID varchar(4) NULL,
    COUNTYCD varchar(3) NULL,
    NAME varchar(30) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (LOCALMUNICIPALITYID)
);

-- OUTREACHAGENCY: Mapping/OutreachAgencyMapping.vb
CREATE TABLE OUTREACHAGENCY (
    OUTREACHAGENCYID int IDENTITY(1,1) NOT NULL,
    AGENCYID varchar(3) NULL,
    ORGANIZATIONNAME varchar(30) NULL,
    CONTACTNAME varchar(50) NULL,
    ADDRESS varchar(50) NULL,
    CITY varchar(30) NULL,
    STATECD varchar(2) NULL,
    ZIPCODE varchar(9) NULL,
    TELEPHONE varchar(10) NULL,
    COUNTYCD varchar(3) NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (OUTREACHAGENCYID)
);

-- PROCESSCONTROL: Mapping/ProcessControlMapping.vb
CREATE TABLE PROCESSCONTROL (
    PROCESSCONTROLID decimal(18,2) NOT NULL,
    NEXTMONTHENDDT datetime NULL,
    CURRENTMONTHENDDT datetime NULL,
    PRIORMONTHENDDT datetime NULL,
    CLOSEMONTHENDDT datetime NULL,
    CALMONTHENDDT datetime NULL,
    CALCURQTRSTARTDT datetime NULL,
    CALCURQTRSTOPDT datetime NULL,
    CALCURHALFYRSTARTDT datetime NULL,
    CALCURHALFYRSTOPDT datetime NULL,
    CALCURYRSTARTDT datetime NULL,
    CALCURYRSTOPDT datetime NULL,
    FEDCURQTRSTARTDT datetime NULL,
    FEDCURQTRSTOPDT datetime NULL,
    FEDCURHALFYRSTARTDT datetime NULL,
    FEDCURHALFYRSTOPDT datetime NULL,
    FEDCURYRSTARTDT datetime NULL,
    FEDCURYRSTOPDT datetime NULL,
    STATECURQTRSTARTDT datetime NULL,
    STATECURQTRSTOPDT datetime NULL,
    STATECURHALFYRSTARTDT datetime NULL,
    STATECURHALFYRSTOPDT datetime NULL,
    STATECURYRSTARTDT datetime NULL,
    STATECURYRSTOPDT datetime NULL,
    FMRPTSTARTMM decimal(18,2) NULL,
    FMRPTENDMM decimal(18,2) NULL,
    FMISSSTARTMM decimal(18,2) NULL,
    FMISSENDMM decimal(18,2) NULL,
    FMYR decimal(18,2) NULL,
    FIARCHIVEDATE datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (PROCESSCONTROLID)
);

-- REFDICTIONARYCATEGORY: Mapping/RefDictionaryCategoryMapping.vb
CREATE TABLE REFDICTIONARYCATEGORY (
    CATEGORY varchar(20) NOT NULL,
    DESCRIPTION varchar(135) NULL,
    STATEDEFINED varchar(1) NULL,
    VALUETYPE varchar(1) NULL,
    VALUELENGTH int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (CATEGORY)
);

-- REFERENCEDICTIONARY: Mapping/ReferenceDictionaryItemMapping.vb
CREATE TABLE REFERENCEDICTIONARY (
    CATEGORY varchar(20) NOT NULL,
    EXTERNALID varchar(10) NOT NULL,
    DESCRIPTION varchar(135) NULL,
    SORTVALUE int NULL,
    ACTIVE varchar(1) NULL,
    SYSTEMDEFINED varchar(1) NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    HIDDEN varchar(1) NULL,
    PRIMARY KEY (CATEGORY, EXTERNALID)
);

-- REFERENCETABLECATALOG: Mapping/ReferenceTableMapping.vb
CREATE TABLE REFERENCETABLECATALOG (
    REFERENCETABLECATALOGID varchar(40) NOT NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (REFERENCETABLECATALOGID)
);

-- REQUIREDFIELDS: Mapping/RequiredFieldMapping.vb
CREATE TABLE REQUIREDFIELDS (
    FieldID int NOT NULL,
    Feature varchar(25) NULL,
    WICCategory varchar(1) NULL,
    DisplayText varchar(50) NULL,
    CertificationType varchar(1) NULL,
    Required varchar(1) NULL,
    CreateUserId varchar(20) NULL,
    CreateDttm datetime NULL,
    ModifyUserId varchar(20) NULL,
    ModifyDttm datetime NULL,
    PRIMARY KEY (FieldID)
);

-- SERVICESITE: Mapping/ClinicMapping.vb, Mapping/ServiceSiteMapping.vb
CREATE TABLE SERVICESITE (
    AGENCYID varchar(3) NOT NULL,
    SERVICESITEID varchar(3) NOT NULL,
    COUNTYCD varchar(3) NULL,
    AREACODE varchar(3) NULL,
    ISSUANCEFREQUENCY varchar(1) NULL,
    FOLLOWUPMETHOD varchar(1) NULL,
    FOLLOWUPFREQUENCY varchar(1) NULL,
    INTROJUICE varchar(2) NULL,
    INTROCEREAL varchar(2) NULL,
    CHECKSREQUIRED int NULL,
    DEFAULTLANGUAGE varchar(1) NULL,
    CHECKEDOUT varchar(1) NULL,
    SERVICESITENAME varchar(50) NULL,
    ADDRESS varchar(50) NULL,
    CITY varchar(30) NULL,
    STATECD varchar(2) NULL,
    ZIPCODE varchar(9) NULL,
    TELEPHONE varchar(20) NULL,
    CHECKOUTSTATUS varchar(1) NULL,
    CHECKOUTUSER varchar(10) NULL,
    CHECKOUTDTTM datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    LASTCHECKOUTDTTM datetime NULL,
    FOODDELIVERYSYSTEMCHECK varchar(1) NULL,
    FOODDELIVERYSYSTEMVOUCHER varchar(1) NULL,
    FOODDELIVERYSYSTEMDIRECTDIST varchar(1) NULL,
    FOODDELIVERYSYSTEMEBT varchar(1) NULL,
    COMPLETEDEBTCERTIFICATION varchar(1) NULL,
    EMAILADDRESS varchar(100) NULL,
    EMERGENCYBATCH varchar(1) NULL,
    PRIMARY KEY (AGENCYID, SERVICESITEID)
);

-- STAFFTASK: Mapping/StaffTaskMapping.vb
CREATE TABLE STAFFTASK (
    USERID varchar(20) NOT NULL,
    TASKDTTM datetime NOT NULL,
    AGENCYID varchar(3) NULL,
    SERVICESITEID varchar(3) NULL,
    STAFFTASKTYPECD varchar(2) NULL,
    COUNTTASKSPERFORMED int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (USERID, TASKDTTM)
);

-- STAFFTASKTYPE: Mapping/StaffTaskTypeMapping.vb
CREATE TABLE STAFFTASKTYPE (
    STAFFTASKTYPECD varchar(2) NOT NULL,
    DESCRIPTION varchar(30) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (STAFFTASKTYPECD)
);

-- STATEPROFILE: Mapping/StateProfileDetailMapping.vb, 046_WIC/src/WIC/Common/Mapping/StateProfileMapping.vb
CREATE TABLE STATEPROFILE (
    STATECD varchar(2) NOT NULL,
    NAME varchar(20) NULL,
    FEDSTATECD varchar(20) NULL,
    STATELOCATION varchar(20) NULL,
    CREATEUSERID varchar(10) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(10) NULL,
    MODIFYDTTM datetime NULL,
    DUALPARTSTATEAGENCYCD varchar(2) NULL,
    STATEAGENCYNAME varchar(25) NULL,
    PRIMARY KEY (STATECD)
);

-- SURVEY: Mapping/SurveyMapping.vb
CREATE TABLE SURVEY (
    SURVEYID int NOT NULL,
    TITLE varchar(1000) NULL,
    STARTDATE datetime NULL,
    ENDDATE datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (SURVEYID)
);

-- SURVEYQUESTION: Mapping/SurveyQuestionMapping.vb
CREATE TABLE SURVEYQUESTION (
    SURVEYID int NOT NULL,
    QUESTIONNBR int NOT NULL,
    LANGUAGECD varchar(2) NOT NULL,
    QUESTIONTEXT varchar(1000) NOT NULL,
    MEMOONLYIND varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (SURVEYID, QUESTIONNBR, LANGUAGECD, QUESTIONTEXT)
);

-- SurveyRespondent: Mapping/SurveyRespondentMapping.vb
CREATE TABLE SurveyRespondent (
    RESPONDENTID int NOT NULL,
    SURVEYID int NOT NULL,
    LANGUAGECD varchar(2) NULL,
    AGENCYID varchar(3) NULL,
    SERVICESITEID varchar(3) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (RESPONDENTID, SURVEYID)
);

-- SurveyResponse: Mapping/SurveyResponseMapping.vb
CREATE TABLE SurveyResponse (
    RESPONDENTID int NOT NULL,
    SURVEYID int NOT NULL,
    QUESTIONNBR int NOT NULL,
    LANGUAGECD varchar(2) NOT NULL,
    ANSWERCD varchar(2) NULL,
    MEMOTEXT varchar(4000) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (RESPONDENTID, SURVEYID, QUESTIONNBR, LANGUAGECD)
);

-- V_COUNTYCITYBYZIP: Mapping/CountyCityByZipMapping.vb (the city, county and ZIP lists of the address windows through
-- 053 LocalReferenceData; U3 County-City by ZIP saves COUNTYCITYBYZIP). A view: each ZIP code of COUNTYCITYBYZIP with
-- its county's name (COUNTY) and its city's (LOCALMUNICIPALITY), and the two names joined either way.
CREATE VIEW V_COUNTYCITYBYZIP AS
SELECT z.COUNTYCITYZIPID, z.COUNTYCD, c.NAME AS COUNTYNAME, z.LOCALMUNICIPALITYID, l.NAME AS CITYNAME, z.ZIPCODE, z.STATECD,
       z.CREATEUSERID, z.CREATEDTTM, z.MODIFYUSERID, z.MODIFYDTTM, l.NAME || ' - ' || c.NAME AS CITYNAMECOUNTYNAME,
       c.NAME || ' - ' || l.NAME AS COUNTYNAMECITYNAME
FROM COUNTYCITYBYZIP z
LEFT JOIN COUNTY c ON c.COUNTYCD = z.COUNTYCD
LEFT JOIN LOCALMUNICIPALITY l ON l.LOCALMUNICIPALITYID = z.LOCALMUNICIPALITYID;
-- An online login's local reference data (053 LocalReferenceData.UpdateLocalTable) copies the view's rows it fetched
-- into the local database (delete, then insert each row): they go to its one table, as SQL Server writes such a view.
CREATE TRIGGER V_COUNTYCITYBYZIP_DELETE INSTEAD OF DELETE ON V_COUNTYCITYBYZIP BEGIN DELETE FROM COUNTYCITYBYZIP WHERE COUNTYCITYZIPID = OLD.COUNTYCITYZIPID AND ZIPCODE = OLD.ZIPCODE; END;
CREATE TRIGGER V_COUNTYCITYBYZIP_INSERT INSTEAD OF INSERT ON V_COUNTYCITYBYZIP BEGIN INSERT INTO COUNTYCITYBYZIP (COUNTYCITYZIPID, COUNTYCD, LOCALMUNICIPALITYID, ZIPCODE, STATECD, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM) VALUES (NEW.COUNTYCITYZIPID, NEW.COUNTYCD, NEW.LOCALMUNICIPALITYID, NEW.ZIPCODE, NEW.STATECD, NEW.CREATEUSERID, NEW.CREATEDTTM, NEW.MODIFYUSERID, NEW.MODIFYDTTM); END;

-- V_OUTREACHAGENCY: Mapping/OutreachAgencyListItemMapping.vb; the outreach agencies (OUTREACHAGENCY, as 022
-- OutreachAgencyMapping writes them) with their agency's and county's names, under the view's column names.
CREATE VIEW V_OUTREACHAGENCY AS
SELECT o.AGENCYID, a.NAME AS AGENCYNAME, o.COUNTYCD AS COUNTYCODE, c.NAME AS COUNTYNAME, o.ORGANIZATIONNAME, o.CONTACTNAME,
       o.ADDRESS AS ADDRESS1, CAST(NULL AS varchar(50)) AS ADDRESS2, o.CITY, o.STATECD AS STATECODE, o.ZIPCODE,
       o.TELEPHONE AS TELEPHONE1, CAST(NULL AS varchar(10)) AS TELEPHONE2, o.CREATEUSERID
FROM OUTREACHAGENCY o
LEFT JOIN AGENCY a ON a.AGENCYID = o.AGENCYID
LEFT JOIN COUNTY c ON c.COUNTYCD = o.COUNTYCD;

-- V_QUESTIONAIRE_SUMMARY (a view in the product; a table here): Mapping/QuestionnaireAnswersListItemMapping.vb
CREATE TABLE V_QUESTIONAIRE_SUMMARY (
    QUESTIONNBR int NULL,
    AGENCYID varchar(3) NULL,
    SERVICESITEID varchar(3) NULL,
    YCOUNT int NULL,
    NCOUNT int NULL,
    UCOUNT int NULL,
    NORESPONSE int NULL,
    CREATEDATE datetime NULL
);

-- V_QUESTIONAIRE_SUMMARY_AGENCYWISE (a view in the product; a table here): Mapping/QuestionnaireAnswersAgencyListItemMapping.vb
CREATE TABLE V_QUESTIONAIRE_SUMMARY_AGENCYWISE (
    QUESTIONNBR int NULL,
    AGENCYID varchar(3) NULL,
    QUESTION varchar(1000) NULL,
    YCOUNT int NULL,
    NCOUNT int NULL,
    UCOUNT int NULL,
    NORESPONSE int NULL,
    CREATEDATE datetime NULL,
    AGENCYNAME varchar(50) NULL
);

-- V_QUESTIONAIRE_SUMMARY_STATEWISE (a view in the product; a table here): Mapping/QuestionnaireAnswersStateListItemMapping.vb
CREATE TABLE V_QUESTIONAIRE_SUMMARY_STATEWISE (
    QUESTIONNBR int NULL,
    QUESTION varchar(1000) NULL,
    YCOUNT int NULL,
    NCOUNT int NULL,
    UCOUNT int NULL,
    NORESPONSE int NULL,
    CREATEDATE datetime NULL
);

-- V_RESPONSE_RATE (a view in the product; a table here): Mapping/ResponseRateListItemMapping.vb
CREATE TABLE V_RESPONSE_RATE (
    AGENCYID varchar(3) NULL,
    SERVICESITEID varchar(3) NULL,
    ENGLISHCOUNT int NULL,
    SPANISHCOUNT int NULL
);

-- V_SURVEY_COMMENTS (a view in the product; a table here): Mapping/SurveyCommentListItemMapping.vb
CREATE TABLE V_SURVEY_COMMENTS (
    AGENCYID varchar(3) NULL,
    SERVICESITEID varchar(3) NULL,
    MEMOTEXT varchar(4000) NULL
);

-- V_SURVEY_RESULTS: Mapping/SurveyResultsListItemMapping.vb; each survey answer (SurveyResponse) with its question's text
-- in the answer's language, the respondent's agency and clinic and their names, dated when the answer was kept.
CREATE VIEW V_SURVEY_RESULTS AS
SELECT sr.AGENCYID, sr.SERVICESITEID, r.QUESTIONNBR, q.QUESTIONTEXT AS QUESTION, r.ANSWERCD, r.RESPONDENTID, r.MEMOTEXT,
       r.LANGUAGECD, r.CREATEDTTM AS CREATEDATE, a.NAME AS AGENCYNAME, s.SERVICESITENAME
FROM SurveyResponse r
JOIN SurveyRespondent sr ON sr.RESPONDENTID = r.RESPONDENTID AND sr.SURVEYID = r.SURVEYID
LEFT JOIN SURVEYQUESTION q ON q.SURVEYID = r.SURVEYID AND q.QUESTIONNBR = r.QUESTIONNBR AND q.LANGUAGECD = r.LANGUAGECD
LEFT JOIN AGENCY a ON a.AGENCYID = sr.AGENCYID
LEFT JOIN SERVICESITE s ON s.AGENCYID = sr.AGENCYID AND s.SERVICESITEID = sr.SERVICESITEID;

-- ======== 027_WICCharting

-- BMI: Mapping/BmiAgeMapping.vb
CREATE TABLE BMI (
    Sex int NULL,
    Agemos float NULL,
    L float NULL,
    S float NULL,
    M float NULL,
    C3 float NULL,
    C5 float NULL,
    C10 float NULL,
    C25 float NULL,
    C50 float NULL,
    C75 float NULL,
    C85 float NULL,
    C90 float NULL,
    C95 float NULL,
    C97 float NULL
);

-- HtAge: Mapping/HtAgeMapping.vb
CREATE TABLE HtAge (
    Sex int NULL,
    Agemos float NULL,
    L float NULL,
    S float NULL,
    M float NULL
);

-- LgthAge: Mapping/LgthAgeMapping.vb
CREATE TABLE LgthAge (
    Sex int NULL,
    Agemos float NULL,
    L float NULL,
    S float NULL,
    M float NULL
);

-- PrematureLengthWeightAge: Mapping/PrematureLengthWeightAgeMapping.vb
CREATE TABLE PrematureLengthWeightAge (
    Type int NULL,
    AgeMonths int NULL,
    WeeksGestation int NULL,
    Mean float NULL,
    StdDevPlus2 float NULL,
    StdDevMinus2 float NULL
);

-- PrenatalWeightGain: Mapping/PrenatalWeightGainMapping.vb
CREATE TABLE PrenatalWeightGain (
    Type int NULL,
    WeeksGestation int NULL,
    High float NULL,
    Avg float NULL,
    Low float NULL
);

-- V_LENGTHWEIGHTAGE (a view in the product; a table here): Mapping/LengthWeightAgeMapping.vb
CREATE TABLE V_LENGTHWEIGHTAGE (
    Type int NULL,
    AgeMonths float NULL,
    WeeksGestation int NULL,
    Percentile3 float NULL,
    Percentile5 float NULL,
    Percentile10 float NULL,
    Percentile25 float NULL,
    Percentile50 float NULL,
    Percentile75 float NULL,
    Percentile85 float NULL,
    Percentile90 float NULL,
    Percentile95 float NULL,
    Percentile97 float NULL
);

-- V_WEIGHTLENGTH (a view in the product; a table here): Mapping/WeightLengthMapping.vb
CREATE TABLE V_WEIGHTLENGTH (
    Type int NULL,
    LengthInches float NULL,
    GridIndex int NULL,
    Percentile3 float NULL,
    Percentile5 float NULL,
    Percentile10 float NULL,
    Percentile25 float NULL,
    Percentile50 float NULL,
    Percentile75 float NULL,
    Percentile85 float NULL,
    Percentile90 float NULL,
    Percentile95 float NULL,
    Percentile97 float NULL
);

-- V_WHOWEIGHTLENGTH (a view in the product; a table here): Mapping/WHOWeightLengthMapping.vb
CREATE TABLE V_WHOWEIGHTLENGTH (
    Type int NULL,
    LengthInches float NULL,
    GridIndex int NULL,
    Percentile2 float NULL,
    Percentile5 float NULL,
    Percentile10 float NULL,
    Percentile25 float NULL,
    Percentile50 float NULL,
    Percentile75 float NULL,
    Percentile85 float NULL,
    Percentile90 float NULL,
    Percentile95 float NULL,
    Percentile98 float NULL
);

-- WHOLgthAge: Mapping/WHOLgthAgeMapping.vb
CREATE TABLE WHOLgthAge (
    Sex int NULL,
    Agemos float NULL,
    L float NULL,
    S float NULL,
    M float NULL,
    C2 float NULL,
    C5 float NULL,
    C10 float NULL,
    C25 float NULL,
    C50 float NULL,
    C75 float NULL,
    C90 float NULL,
    C95 float NULL,
    C98 float NULL
);

-- WHOWtAge: Mapping/WHOWtAgeMapping.vb
CREATE TABLE WHOWtAge (
    Sex int NULL,
    Agemos float NULL,
    L float NULL,
    S float NULL,
    M float NULL,
    C2 float NULL,
    C5 float NULL,
    C10 float NULL,
    C25 float NULL,
    C50 float NULL,
    C75 float NULL,
    C90 float NULL,
    C95 float NULL,
    C98 float NULL
);

-- WHOWtLength: Mapping/WHOWtLengthMapping.vb
CREATE TABLE WHOWtLength (
    Sex int NULL,
    LengthCm float NULL,
    L float NULL,
    S float NULL,
    M float NULL
);

-- WtAge: Mapping/WtAgeMapping.vb
CREATE TABLE WtAge (
    Sex int NULL,
    Agemos float NULL,
    L float NULL,
    S float NULL,
    M float NULL
);

-- WtHeight: Mapping/WeightLengthMapping.WtHeightAndWtLengthMappings.vb
CREATE TABLE WtHeight (
    Sex int NULL,
    HeightCm float NULL,
    L float NULL,
    S float NULL,
    M float NULL
);

-- WtLength: Mapping/WeightLengthMapping.WtHeightAndWtLengthMappings.vb
CREATE TABLE WtLength (
    Sex int NULL,
    LengthCm float NULL,
    L float NULL,
    S float NULL,
    M float NULL
);

-- ======== 032_RALRIVELVQSBusinessObjects

-- VQSINVITATION: InvitationMapping.vb
CREATE TABLE VQSINVITATION (
    INVITATIONID int NOT NULL,
    SURVEYINVITEEID int NULL,
    INVITATIONTYPECD varchar(3) NULL,
    EMAILSENTDTTM datetime NULL,
    RESPONSEPERIOD int NULL,
    PRIMARY KEY (INVITATIONID)
);

-- VQSQUESTION: QuestionMapping.vb
CREATE TABLE VQSQUESTION (
    SURVEYID int NOT NULL,
    QUESTIONID int NOT NULL,
    CAPTION varchar(100) NULL,
    ISREQUIRED varchar(3) NULL,
    RESPONSETYPE varchar(50) NULL,
    RESPONSETAG varchar(255) NULL,
    REGEX varchar(100) NULL,
    MINVALUE varchar(25) NULL,
    MAXVALUE varchar(25) NULL,
    PRIMARY KEY (SURVEYID, QUESTIONID)
);

-- VqsReminderDue: RemindersDue.vb
CREATE TABLE VqsReminderDue (
    INVITEEEMAILADDR varchar(100) NULL,
    DUEDATE datetime NULL,
    SURVEYID int NULL,
    REMINDERDAYS int NULL,
    SURVEYRESPONSEID int NULL
);

-- VQSSURVEY: SurveyMapping.vb
CREATE TABLE VQSSURVEY (
    SURVEYID int NOT NULL,
    VISIBILITY varchar(7) NULL,
    CAPTION varchar(100) NULL,
    CLIENTEMAILADDR varchar(100) NULL,
    EXPIRATIONDATE datetime NULL,
    PUBLISHEDDTTM datetime NULL,
    DELETEIND varchar(1) NULL,
    EXTERNALID varchar(12) NULL,
    ARCHIVEPATH varchar(4000) NULL,
    SURVEYTYPECD varchar(2) NULL,
    PRIMARY KEY (SURVEYID)
);

-- VQSSURVEYINVITEE: SurveyInviteeMapping.vb
CREATE TABLE VQSSURVEYINVITEE (
    SURVEYINVITEEID int NOT NULL,
    SURVEYID int NULL,
    INVITEEEMAILADDR varchar(100) NULL,
    INVITEENAME varchar(100) NULL,
    SENDREMINDER varchar(3) NULL,
    INVITEEID varchar(12) NULL,
    DUEDATE datetime NULL,
    REMINDERDAYS int NULL,
    PRIMARY KEY (SURVEYINVITEEID)
);

-- VQSSURVEYRESPONSE: SurveyResponseMapping.vb
CREATE TABLE VQSSURVEYRESPONSE (
    SURVEYRESPONSEID int NOT NULL,
    SURVEYID int NULL,
    INVITEEEMAILADDR varchar(100) NULL,
    STATUS varchar(1) NULL,
    STARTEDDTTM datetime NULL,
    COMPLETEDDTTM datetime NULL,
    PRIMARY KEY (SURVEYRESPONSEID)
);

-- VQSSURVEYRESPONSEITEM: SurveyResponseItemMapping.vb
CREATE TABLE VQSSURVEYRESPONSEITEM (
    SURVEYRESPONSEITEMID int NOT NULL,
    SURVEYRESPONSEID int NULL,
    SURVEYID int NULL,
    RESPONSETYPE varchar(50) NULL,
    RESPONSETAG varchar(255) NULL,
    RESPONSEVALUE varchar(50) NULL,
    READONLYCD varchar(3) NULL,
    PRIMARY KEY (SURVEYRESPONSEITEMID)
);

-- VQSUNDELIVEREDEMAIL: UndeliveredEmailMapping.vb
CREATE TABLE VQSUNDELIVEREDEMAIL (
    EMAILADDRESSID int NOT NULL,
    EMAILADDRESS varchar(100) NULL,
    CREATEDDTTM datetime NULL,
    PRIMARY KEY (EMAILADDRESSID)
);

-- ======== 041_WICBatchProcess

-- BANKRECONCILATIONTOTAL: the bank's paid total of a month (REPORTINGPERIOD yyyymm) and program, which the end-of-month
-- bank reconciliation (041 BatchProcessManager.GetBankReconciliationStatus, SaveBankReconciliationTotal) keeps.
CREATE TABLE BANKRECONCILATIONTOTAL (
    REPORTINGPERIOD varchar(6) NOT NULL,
    PROGRAMCODE varchar(1) NOT NULL,
    PAIDTOTAL decimal(18,2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (REPORTINGPERIOD, PROGRAMCODE)
);

-- BANKEXCEPTIONS: Mapping/BankReconciliationItemMapping.vb, 050_WICFoodInstruments/src/Mapping/BANKEXCEPTIONMapping.vb
CREATE TABLE BANKEXCEPTIONS (
    ReportingPeriod varchar(6) NULL,
    ProgramCode varchar(1) NULL,
    PAIDTOTAL decimal(18,2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    LOGID int NOT NULL,
    SERIALNO varchar(8) NULL,
    PAIDDATE datetime NULL,
    PAIDAMT decimal(18,2) NULL,
    REJECTIONDATE datetime NULL,
    REJECTIONCODE varchar(2) NULL,
    PRESENTMENTAMT decimal(18,2) NULL,
    STAMPNUMBER varchar(7) NULL,
    ERRORMSGID varchar(10) NULL,
    PAIDIND varchar(1) NULL,
    REAPPLYIND varchar(1) NULL,
    BankFileName varchar(50) NULL,
    ConsignmentMachineId varchar(50) NULL,
    Active varchar(1) NULL,
    PRIMARY KEY (LOGID)
);

-- COMMREQUEST: Mapping/CommRequestInfoMapping.vb, 056_WIC/src/WIC/Security/Mapping/CommRequestMapping.vb
CREATE TABLE COMMREQUEST (
    PROCESSNAME varchar(50) NOT NULL,
    SYSTEMNAME varchar(50) NOT NULL,
    SERVERNAME varchar(500) NULL,
    COMMUSERID varchar(50) NULL,
    COMMPASSWORD varchar(50) NULL,
    RECEIVEFROMDIRECTORY varchar(50) NULL,
    SENDTODIRECTORY varchar(75) NULL,
    OUTBOUNDFOLDER varchar(75) NULL,
    OUTBOUNDERRORFOLDER varchar(75) NULL,
    OUTBOUNDPOSTFOLDER varchar(75) NULL,
    INBOUNDFOLDER varchar(75) NULL,
    INBOUNDPOSTFOLDER varchar(75) NULL,
    LOGFILENAME varchar(75) NULL,
    SENDEMAIL varchar(1) NULL,
    SENDFILEMASK varchar(20) NULL,
    RECEIVEFILEMASK varchar(20) NULL,
    DestinationURL varchar(250) NULL,
    FROMEMAILADDRESS varchar(100) NULL,
    PRIMARY KEY (PROCESSNAME, SYSTEMNAME)
);

-- ConflictControl: Mapping/ConflictControlItemMapping.vb
CREATE TABLE ConflictControl (
    ProcessId1 varchar(256) NOT NULL,
    ProcessId2 varchar(256) NOT NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (ProcessId1, ProcessId2)
);

-- CurrentlyExecuting: Mapping/CurrentlyExecutingMapping.vb
CREATE TABLE CurrentlyExecuting (
    ProcessId varchar(256) NOT NULL,
    EXECDTTM datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (ProcessId)
);

-- MonthEndRestart: Mapping/MonthEndRestartMapping.vb
CREATE TABLE MonthEndRestart (
    ACKNOWLEDGERESTART varchar(7) NULL,
    PROCESSNAME varchar(75) NULL,
    REQUIREDPROCESS varchar(1) NULL,
    PROCESSMONTHENDCCYYMM varchar(6) NULL,
    INITIATEUSERID varchar(10) NULL,
    INITIATEDTTM datetime NULL,
    PROCESSDTTM datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL
);

-- ScheduledJobControl: Mapping/ScheduledJobControlMapping.vb
CREATE TABLE ScheduledJobControl (
    PROCESSID varchar(256) NOT NULL,
    PROCESSNAME varchar(256) NULL,
    SCHEDULED varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (PROCESSID)
);

-- SCHEDULEDJOBLOG: Mapping/BatchProcessLogMessageMapping.vb
CREATE TABLE SCHEDULEDJOBLOG (
    LOGID int NOT NULL,
    PROCESSID varchar(256) NULL,
    LOGDTTM datetime NULL,
    LOGTEXT varchar(1000) NULL,
    PRIMARY KEY (LOGID)
);

-- SCHEDULEDJOBSTATUS: Mapping/ScheduledJobStatusMapping.vb
CREATE TABLE SCHEDULEDJOBSTATUS (
    PROCESSID varchar(256) NOT NULL,
    STARTDTTM datetime NULL,
    ENDDTTM datetime NULL,
    STATUSCD varchar(1) NULL,
    PROCESSEDCD varchar(1) NULL,
    PRIMARY KEY (PROCESSID)
);

-- STATUSHISTORY: Mapping/StatusHistoryMapping.vb, 059_WICVendor/src/Mapping/StatusHistoryMapping.vb
CREATE TABLE STATUSHISTORY (
    STATUSHISTORYID int NOT NULL,
    VENDORID varchar(6) NULL,
    STATUS varchar(1) NULL,
    DATEOFCHANGE datetime NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (STATUSHISTORYID)
);

-- SYSTEMINFORMATION: Mapping/SystemInfoMapping.vb
CREATE TABLE SYSTEMINFORMATION (
    MACHINEID varchar(100) NOT NULL,
    SERVICESITEDBVERSION varchar(8) NULL,
    SYSTEMADMINVERSION varchar(8) NULL,
    QUEUEMANAGERVERSION varchar(8) NULL,
    REFERENCEDBVERSION varchar(8) NULL,
    STATEWIDEDBVERSION varchar(8) NULL,
    SERVICESITEID varchar(3) NULL,
    VENDORDBVERSION varchar(6) NULL,
    EODLASTRUNDATE datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (MACHINEID)
);

-- ======== 042_WICBreastfeeding

-- BFCONTACTTOPIC: Mapping/Common.vb
CREATE TABLE BFCONTACTTOPIC (
    BFCONTACTTOPICID int NOT NULL,
    DESCRIPTION varchar(50) NULL,
    ACTIVE varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (BFCONTACTTOPICID)
);

-- BFCOUNSELOR: Mapping/Common.vb
CREATE TABLE BFCOUNSELOR (
    BFCOUNSELORID int NOT NULL,
    LASTNAME varchar(25) NULL,
    FIRSTNAME varchar(20) NULL,
    MIDDLEINITIAL varchar(1) NULL,
    USERID varchar(20) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (BFCOUNSELORID)
);

-- BFCOUNSELORCONTACT: Mapping/Common.vb
CREATE TABLE BFCOUNSELORCONTACT (
    BFCOUNSELORCONTACTID int NOT NULL,
    STATEWICID varchar(8) NULL,
    CONTACTDATE datetime NULL,
    BFCOUNSELORID int NULL,
    WICSTATUS varchar(1) NULL,
    REFERRED varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    ContactType varchar(10) NULL,
    PRIMARY KEY (BFCOUNSELORCONTACTID)
);

-- BFCOUNSELORCONTACTTOPIC: Mapping/Common.vb
CREATE TABLE BFCOUNSELORCONTACTTOPIC (
    BFCOUNSELORCONTACTID int NOT NULL,
    BFCONTACTTOPICID int NOT NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (BFCOUNSELORCONTACTID, BFCONTACTTOPICID)
);

-- PeerCounselorReferral: Mapping/PeerCounselorBFContactMapping.vb, Mapping/PeerCounselorPrenatalContactMapping.vb, 055_WICParticipant/src/Mapping/PeerCounselorReferralMapping.vb
CREATE TABLE PeerCounselorReferral (
    AgencyID varchar(8) NULL,
    AgencyName varchar(8) NULL,
    ClinicID varchar(8) NULL,
    ClinicName varchar(8) NULL,
    CounselorID varchar(10) NULL,
    CounselorName varchar(50) NULL,
    StateWICID varchar(10) NOT NULL,
    ParticipantName varchar(50) NULL,
    ActualDeliveryDate varchar(10) NULL,
    Has311RiskFactor varchar(1) NULL,
    Contacts1stPeriod int NULL,
    Contacts2ndPeriod int NULL,
    Contacts3rdPeriod int NULL,
    Contacts4thPeriod int NULL,
    ContactTopic varchar(50) NULL,
    Address varchar(50) NULL,
    City varchar(30) NULL,
    StateAbbrev varchar(2) NULL,
    ZIPCode varchar(10) NULL,
    CityStZIP varchar(10) NULL,
    Telephone varchar(15) NULL,
    ReferralDate datetime NOT NULL,
    ReferralReason varchar(135) NULL,
    ExpectedDelivDate varchar(10) NULL,
    NextCheckSetAvail varchar(10) NULL,
    CERTSTARTDATE datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (StateWICID, ReferralDate)
);

-- V_BFCounselorContacts (a view in the product; a table here): Mapping/ContactTopicListItemMapping.vb
CREATE TABLE V_BFCounselorContacts (
    STATEWICID varchar(8) NULL,
    ContactDate datetime NULL,
    BFCounselorID int NULL,
    BFCONTACTTOPICID int NULL,
    DESCRIPTION varchar(50) NULL,
    BFCOUNSELORCONTACTID int NULL
);

-- V_BFCOUNSELOR_CONTACT_REFERRALS (a view in the product; a table here): Mapping/Common.vb
CREATE TABLE V_BFCOUNSELOR_CONTACT_REFERRALS (
    STATEWICID varchar(8) NULL,
    PARTICIPANTNAME varchar(50) NULL,
    ACTDELIVDATE datetime NULL,
    REFERRED varchar(1) NULL,
    AGENCYID varchar(3) NULL,
    AGENCYNAME varchar(50) NULL,
    SERVICESITEID varchar(3) NULL,
    SERVICESITENAME varchar(50) NULL,
    COUNSELORNAME varchar(48) NULL,
    CONTACTDATE datetime NULL,
    BFCOUNSELORID int NULL
);

-- ======== 043_WIC

-- APPOINTMENT: WIC/Calendar/Mapping/AppointmentMapping.vb
CREATE TABLE APPOINTMENT (
    APPOINTMENTID int NOT NULL,
    AGENCYID varchar(3) NULL,
    SERVICESITEID varchar(3) NULL,
    APPOINTMENTDATE datetime NULL,
    APPOINTMENTTIME varchar(4) NULL,
    APPOINTMENTTYPEID int NULL,
    APPOINTMENTRESOURCEID int NULL,
    STATEWICID varchar(8) NULL,
    HOUSEHOLDID varchar(8) NULL,
    DURATION int NULL,
    QUEUEDNOTICE varchar(1) NULL,
    APPOINTMENTKEPT varchar(1) NULL,
    MISSEDNOTICEPRODUCED varchar(1) NULL,
    RESOURCECOLUMN int NULL,
    CONFIRMED varchar(1) NULL,
    ConfirmedDate datetime NULL,
    ConfirmedComment varchar(500) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    FOLLOWUPDATE datetime NULL,
    FOLLOWUPCOMPLETED varchar(1) NULL,
    FOLLOWUPCOMMENT varchar(500) NULL,
    Comments varchar(500) NULL,
    PRIMARY KEY (APPOINTMENTID)
);

-- APPOINTMENTRESOURCE: WIC/Calendar/Mapping/AppointmentResourceMapping.vb
CREATE TABLE APPOINTMENTRESOURCE (
    APPOINTMENTRESOURCEID int NOT NULL,
    AGENCYID varchar(3) NULL,
    NAME varchar(50) NULL,
    RESOURCELEVEL varchar(1) NULL,
    APPOINTMENTSVIEWABLE varchar(1) NULL,
    NODELETE varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    ACTIVE varchar(1) NULL,
    SortOrder int NULL,
    PRIMARY KEY (APPOINTMENTRESOURCEID)
);

-- APPOINTMENTTYPE: WIC/Calendar/Mapping/AppointmentTypeMapping.vb
CREATE TABLE APPOINTMENTTYPE (
    APPOINTMENTTYPEID int NOT NULL,
    AGENCYID varchar(3) NULL,
    DESCRIPTION varchar(50) NULL,
    SHORTDESCRIPTION varchar(10) NULL,
    NODELETE varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    APPOINTMENTREMINDERINTERVAL int NULL,
    PRIMARY KEY (APPOINTMENTTYPEID)
);

-- BUSINESSDAY: WIC/Calendar/Mapping/BusinessDayMapping.vb
CREATE TABLE BUSINESSDAY (
    AGENCYID varchar(3) NOT NULL,
    SERVICESITEID varchar(3) NOT NULL,
    BUSINESSDATE datetime NOT NULL,
    NOTETEXT varchar(4000) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (AGENCYID, SERVICESITEID, BUSINESSDATE)
);

-- BUSINESSHOUR: WIC/Calendar/Mapping/BusinessHourMapping.vb
CREATE TABLE BUSINESSHOUR (
    AGENCYID varchar(3) NOT NULL,
    SERVICESITEID varchar(3) NOT NULL,
    BUSINESSDATE datetime NOT NULL,
    STARTTIME varchar(4) NOT NULL,
    ENDTIME varchar(4) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (AGENCYID, SERVICESITEID, BUSINESSDATE, STARTTIME)
);

-- CLASSENROLLMENT: WIC/Calendar/Mapping/ClassEnrollmentMapping.vb
CREATE TABLE CLASSENROLLMENT (
    ENROLLMENTID int NOT NULL,
    STATEWICID varchar(8) NULL,
    CLASSSCHEDULEID int NULL,
    HOUSEHOLDID varchar(8) NULL,
    QUEUEDNOTICE varchar(1) NULL,
    ENROLLMENTKEPT varchar(1) NULL,
    MISSEDNOTICEPRODUCED varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    FOLLOWUPDATE datetime NULL,
    FOLLOWUPCOMMENTS varchar(500) NULL,
    FOLLOWUPCOMPLETED varchar(1) NULL,
    ConfirmedDate datetime NULL,
    ConfirmedComment varchar(500) NULL,
    Confirmed varchar(1) NULL,
    PRIMARY KEY (ENROLLMENTID)
);

-- CLASSSCHEDULE: WIC/Calendar/Mapping/ClassScheduleMapping.vb
CREATE TABLE CLASSSCHEDULE (
    CLASSSCHEDULEID int NOT NULL,
    AGENCYID varchar(3) NULL,
    SERVICESITEID varchar(3) NULL,
    APPOINTMENTRESOURCEID int NULL,
    CLASSTYPEID int NULL,
    CLASSDATE datetime NULL,
    CLASSTIME varchar(4) NULL,
    DURATION int NULL,
    LANGUAGE varchar(1) NULL,
    SEATAVAILABLE int NULL,
    SEATSFILLED int NULL,
    RESOURCECOLUMN int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (CLASSSCHEDULEID)
);

-- DEFAULTDURATION: WIC/Calendar/Mapping/DefaultDurationMapping.vb
CREATE TABLE DEFAULTDURATION (
    AGENCYID varchar(3) NOT NULL,
    SERVICESITEID varchar(3) NOT NULL,
    APPOINTMENTTYPEID int NOT NULL,
    DEFAULTDURATION int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (AGENCYID, SERVICESITEID, APPOINTMENTTYPEID)
);

-- HOLIDAY: WIC/Calendar/Mapping/HolidayMapping.vb
CREATE TABLE HOLIDAY (
    AGENCYID varchar(3) NOT NULL,
    HOLIDAYDATE datetime NOT NULL,
    DESCRIPTION varchar(50) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    SERVICESITEID varchar(3) NOT NULL,
    PRIMARY KEY (AGENCYID, HOLIDAYDATE, SERVICESITEID)
);

-- RESOURCESCHEDULE: WIC/Calendar/Mapping/ResourceScheduleMapping.designer.vb
CREATE TABLE RESOURCESCHEDULE (
    AGENCYID varchar(3) NOT NULL,
    SERVICESITEID varchar(3) NOT NULL,
    APPOINTMENTRESOURCEID int NOT NULL,
    AVAILABILITYDATE datetime NOT NULL,
    STARTTIME varchar(4) NOT NULL,
    ENDTIME varchar(4) NULL,
    AVAILABILITYCOLUMNS int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (AGENCYID, SERVICESITEID, APPOINTMENTRESOURCEID, AVAILABILITYDATE, STARTTIME)
);

-- V_CLASS_ENROLLMENTS_REPORT (a view in the product; a table here): WIC/Calendar/Mapping/ClassEnrollmentReportListItemMapping.vb
CREATE TABLE V_CLASS_ENROLLMENTS_REPORT (
    GranteeId varchar(11) NULL,
    GranteeName varchar(50) NULL,
    AgencyId varchar(3) NULL,
    AgencyName varchar(50) NULL,
    ServiceSiteId varchar(3) NULL,
    ServiceSiteName varchar(50) NULL,
    ClassScheduleId int NULL,
    ClassDate datetime NULL,
    ClassTime varchar(4) NULL,
    ClassDuration int NULL,
    ClassResource varchar(50) NULL,
    ClassTopic varchar(50) NULL,
    ClassLanguage varchar(135) NULL,
    HouseHoldId varchar(8) NULL,
    StateWicId varchar(8) NULL,
    LastName varchar(25) NULL,
    FirstName varchar(20) NULL,
    MiddleName varchar(1) NULL,
    WicStatus varchar(1) NULL,
    Telephone1 varchar(10) NULL,
    Telephone2 varchar(10) NULL,
    ClassStart datetime NULL,
    ClassEnd datetime NULL
);

-- V_CLINIC_DETAIL_CALENDAR (a view in the product; a table here): WIC/Calendar/Mapping/ClinicDetailCalendarListItemMapping.vb
CREATE TABLE V_CLINIC_DETAIL_CALENDAR (
    RECID varchar(1) NULL,
    AGENCYID varchar(3) NULL,
    SERVICESITEID varchar(3) NULL,
    CLASSDATE datetime NULL,
    CLASSYRMTH varchar(6) NULL,
    STARTTIME varchar(4) NULL,
    ENDTIME varchar(4) NULL,
    CLASSTYPEID int NULL,
    TOPIC varchar(50) NULL,
    AgencyName varchar(50) NULL,
    ClinicName varchar(50) NULL
);

-- V_INITIAL_CERTIFICATION_PROCESSING_STANDARDS (a view in the product; a table here): WIC/Calendar/Mapping/MissedAppointmentListItemMapping.designer.vb
CREATE TABLE V_INITIAL_CERTIFICATION_PROCESSING_STANDARDS (
    AgencyId varchar(3) NULL,
    AgencyName varchar(50) NULL,
    ClinicId varchar(3) NULL,
    ServiceSiteName varchar(50) NULL,
    StateWicId varchar(8) NULL,
    MemberName varchar(25) NULL,
    WicStatus varchar(1) NULL,
    RequestedDate datetime NULL,
    ScheduleDate datetime NULL,
    Followupdate datetime NULL,
    Days int NULL,
    PrescreeningComments varchar(200) NULL,
    AppointmentComments varchar(500) NULL,
    FollowupComments varchar(500) NULL,
    AppointmentKept varchar(1) NULL,
    Telephone1 varchar(10) NULL
);

-- V_KEPT_VS_MISSED_APPOINTMENT: the query text of the Kept vs. Missed Appointments report (043
-- CalendarManager.GetKeptVsMissedAppointmentList reads its SQLTEXT and fills {STARTDATE}, {ENDDATE}, {AGENCYID} and
-- {SERVICESITEID}, one clinic a run). The text: for each day and appointment type of the clinic's appointments in the
-- range, how many were kept and how many missed (not kept, dated before today, as V_MissedAppointments has it), all
-- and the confirmed ones (CONFIRMED = 'Y'), with the clinic's name.
CREATE VIEW V_KEPT_VS_MISSED_APPOINTMENT AS
SELECT 'SELECT a.AGENCYID AS AgencyId, a.SERVICESITEID AS ClinicId, s.SERVICESITENAME AS ServiceSiteName,
 a.APPOINTMENTDATE AS AppointmentDate, a.APPOINTMENTTYPEID AS AppointmentTypeId, t.DESCRIPTION AS AppointmentDescription,
 SUM(CASE WHEN a.APPOINTMENTKEPT = ''Y'' THEN 1 ELSE 0 END) AS AppointmentKept,
 SUM(CASE WHEN ISNULL(a.APPOINTMENTKEPT, ''N'') <> ''Y'' AND a.APPOINTMENTDATE < CAST(GETDATE() AS date) THEN 1 ELSE 0 END) AS AppointmentMissed,
 SUM(CASE WHEN a.CONFIRMED = ''Y'' AND a.APPOINTMENTKEPT = ''Y'' THEN 1 ELSE 0 END) AS ConfirmedAppointmentKept,
 SUM(CASE WHEN a.CONFIRMED = ''Y'' AND ISNULL(a.APPOINTMENTKEPT, ''N'') <> ''Y'' AND a.APPOINTMENTDATE < CAST(GETDATE() AS date) THEN 1 ELSE 0 END) AS ConfirmedAppointmentMissed
FROM APPOINTMENT a
JOIN SERVICESITE s ON s.AGENCYID = a.AGENCYID AND s.SERVICESITEID = a.SERVICESITEID
LEFT JOIN APPOINTMENTTYPE t ON t.APPOINTMENTTYPEID = a.APPOINTMENTTYPEID
WHERE a.AGENCYID = ''{AGENCYID}'' AND a.SERVICESITEID = ''{SERVICESITEID}''
  AND a.APPOINTMENTDATE >= ''{STARTDATE}'' AND a.APPOINTMENTDATE <= ''{ENDDATE}''
GROUP BY a.AGENCYID, a.SERVICESITEID, s.SERVICESITENAME, a.APPOINTMENTDATE, a.APPOINTMENTTYPEID, t.DESCRIPTION
ORDER BY a.APPOINTMENTDATE, t.DESCRIPTION' AS SQLTEXT;

-- V_NOSHOW_APPOINTMENTS: WIC/Calendar/Mapping/NoShowAppointmentListItemMapping.designer.vb (043 CalendarManager
-- GetNoshowAppointments: P8 No-Show report, 062 NoShowAppointmentInvoker, by agency, clinics and date). In the product a
-- view: the clinic's appointments of each day by the hour they start (TimeSliceId the hour, ShortTime 'HH:00',
-- LongTimeStart/End HHMM of the hour's first and last minute): how many, how many kept and how many missed (not kept,
-- dated before today, as V_KEPT_VS_MISSED_APPOINTMENT counts them), with the agency's and clinic's names.
CREATE VIEW V_NOSHOW_APPOINTMENTS AS
SELECT ap.AGENCYID AS AgencyId, a.NAME AS AgencyName, ap.SERVICESITEID AS ServiceSiteId, s.SERVICESITENAME AS ClinicName,
       ap.APPOINTMENTDATE AS AppointmentDate, CAST(substr(ap.APPOINTMENTTIME, 1, 2) AS int) AS TimeSliceId,
       substr(ap.APPOINTMENTTIME, 1, 2) || ':00' AS ShortTime, CAST(substr(ap.APPOINTMENTTIME, 1, 2) AS int) * 100 AS LongTimeStart,
       CAST(substr(ap.APPOINTMENTTIME, 1, 2) AS int) * 100 + 59 AS LongTimeEnd, COUNT(*) AS TotalAppointments,
       SUM(CASE WHEN ap.APPOINTMENTKEPT = 'Y' THEN 1 ELSE 0 END) AS AppointmentsKept,
       SUM(CASE WHEN IFNULL(ap.APPOINTMENTKEPT, 'N') <> 'Y' AND ap.APPOINTMENTDATE < date('now', 'localtime') THEN 1 ELSE 0 END) AS AppointmentsMissed
FROM APPOINTMENT ap
LEFT JOIN AGENCY a ON a.AGENCYID = ap.AGENCYID
LEFT JOIN SERVICESITE s ON s.AGENCYID = ap.AGENCYID AND s.SERVICESITEID = ap.SERVICESITEID
GROUP BY ap.AGENCYID, a.NAME, ap.SERVICESITEID, s.SERVICESITENAME, ap.APPOINTMENTDATE, substr(ap.APPOINTMENTTIME, 1, 2);

-- V_Schedules (a view in the product; a table here): WIC/Calendar/Mapping/AppointmentListItemMapping.vb, WIC/Calendar/Mapping/HouseholdScheduleListItemMapping.vb, WIC/Calendar/Mapping/ParticipantScheduleListItemMapping.designer.vb, WIC/Calendar/Mapping/ScheduleListItemMapping.designer.vb
CREATE TABLE V_Schedules (
    AgencyId varchar(3) NULL,
    Id int NULL,
    ScheduleDate datetime NULL,
    ScheduleTime varchar(4) NULL,
    TypeId int NULL,
    TypeDescription varchar(50) NULL,
    Duration int NULL,
    AppointmentResourceId int NULL,
    ResourceName varchar(50) NULL,
    StateWicId varchar(8) NULL,
    ClinicId varchar(3) NULL,
    ClinicName varchar(50) NULL,
    MemberName varchar(49) NULL,
    WicStatusCode varchar(1) NULL,
    WicStatus varchar(20) NULL,
    Language varchar(135) NULL,
    CreateDate datetime NULL,
    FOLLOWUPDATE datetime NULL,
    Followupcomments varchar(500) NULL,
    HIGHRISK varchar(1) NULL,
    QUEUEDNOTICE varchar(1) NULL,
    MISSEDNOTICEPRODUCED varchar(1) NULL,
    ScheduleKept varchar(1) NULL,
    GroupTopic varchar(50) NULL,
    HouseholdId varchar(8) NULL,
    PrescreeningComments varchar(255) NULL,
    LanguagePreferred varchar(2) NULL,
    FirstName varchar(25) NULL,
    LastName varchar(25) NULL,
    CONFIRMED varchar(1) NULL,
    ConfirmedDate datetime NULL,
    ConfirmedComment varchar(500) NULL,
    AppointmentReminderDate datetime NULL,
    ClinicEmail varchar(100) NULL,
    MemberEmail varchar(100) NULL,
    MemberAddress varchar(50) NULL,
    MemberCity varchar(30) NULL,
    MemberState varchar(2) NULL,
    MemberZip varchar(9) NULL,
    ClinicAddress varchar(50) NULL,
    ClinicCity varchar(30) NULL,
    ClinicState varchar(2) NULL,
    ClinicZip varchar(9) NULL,
    ClinicPhone varchar(20) NULL,
    AppointmentComments varchar(500) NULL,
    MissedAppointmentNotice varchar(1) NULL,
    ResourceColumn int NULL,
    MiddleInitial varchar(25) NULL,
    DateOfBirth datetime NULL,
    Telephone varchar(10) NULL,
    Type varchar(2) NULL,
    Telephone1 varchar(10) NULL,
    Comment1 varchar(30) NULL,
    AuthRepFirstname varchar(25) NULL,
    AuthRepMiddleInitial varchar(25) NULL,
    AuthRepLastname varchar(25) NULL,
    FormattedMemberName varchar(25) NULL,
    AppointmentKept varchar(1) NULL
);

-- ======== 044_WICCaseloadMgmt

-- AGENCYELIGIBLES: Mapping/AgencyEligiblesItemMapping.vb
CREATE TABLE AGENCYELIGIBLES (
    FISCALYEARID varchar(4) NOT NULL,
    AGENCYID varchar(3) NOT NULL,
    PREGNANTWOMEN int NULL,
    POSTPARTUMWOMEN int NULL,
    INFANTS int NULL,
    CHILDREN int NULL,
    PRIORITY1 int NULL,
    PRIORITY2 int NULL,
    PRIORITY3 int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FISCALYEARID, AGENCYID)
);

-- ASSIGNEDCASELOAD: Mapping/AssignedCaseLoadMapping.vb
CREATE TABLE ASSIGNEDCASELOAD (
    AGENCYID varchar(3) NOT NULL,
    TOTALASSIGNEDCASELOAD int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (AGENCYID)
);

-- ASSIGNEDCASELOADSS: Mapping/ClinicAssignedCaseLoadMapping.vb
CREATE TABLE ASSIGNEDCASELOADSS (
    AGENCYID varchar(3) NOT NULL,
    SERVICESITEID varchar(3) NOT NULL,
    TOTALASSIGNEDCASELOAD int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (AGENCYID, SERVICESITEID)
);

-- CLINICELIGIBLES: Mapping/MapperEntities.vb
CREATE TABLE CLINICELIGIBLES (
    FISCALYEARID varchar(4) NOT NULL,
    AGENCYID varchar(3) NOT NULL,
    SERVICESITEID varchar(3) NOT NULL,
    PREGNANTWOMEN int NULL,
    POSTPARTUMWOMEN int NULL,
    INFANTS int NULL,
    CHILDREN int NULL,
    PRIORITY1 int NULL,
    PRIORITY2 int NULL,
    PRIORITY3 int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FISCALYEARID, AGENCYID, SERVICESITEID)
);

-- COUNTYESTIMATED: Mapping/MapperEntities.vb
CREATE TABLE COUNTYESTIMATED (
    FISCALYEARID varchar(4) NOT NULL,
    COUNTYCD varchar(3) NOT NULL,
    BALANCEESTIMATEDELIGIBLES int NULL,
    AFFIRMATIVEACTIONSCORE decimal(18,2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FISCALYEARID, COUNTYCD)
);

-- ELIGIBLEESTIMATE: Mapping/EligibleEstimateMapping.vb
CREATE TABLE ELIGIBLEESTIMATE (
    AGENCYID varchar(3) NOT NULL,
    SERVICESITEID varchar(3) NOT NULL,
    COUNTYCD varchar(3) NOT NULL,
    ESTIMATEDATE varchar(6) NOT NULL,
    CENSUSELIGIBLE int NULL,
    STATEELIGIBLE int NULL,
    OTHERTRIBEELIGIBLE int NULL,
    STATEAGENCYELIGIBLE int NULL,
    ESTIMATEDUNSERVEDELIGIBLES int NULL,
    ESTIMATEDUNSERVEDPERCENT decimal(18,2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (AGENCYID, SERVICESITEID, COUNTYCD, ESTIMATEDATE)
);

-- FISCALYEAR: Mapping/FISCALYEARItemMapping.vb, 049_WICFinancialManagement/src/Mapping/FiscalYearMapping.vb; FUNDID: 023's Fiscal report joins its tables on FISCALYEAR.FUNDID
CREATE TABLE FISCALYEAR (
    FISCALYEARID varchar(4) NOT NULL,
    FUNDID int NULL,
    READYTOSEND varchar(1) NULL,
    SENTDATE datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FISCALYEARID)
);

-- LEGALMUNICIPALITYESTIMATED: Mapping/MunicipalityEstimatedItemMapping.vb
CREATE TABLE LEGALMUNICIPALITYESTIMATED (
    FISCALYEARID varchar(4) NOT NULL,
    LEGALMUNICIPALITYID varchar(4) NOT NULL,
    ESTIMATEDELIGIBLES int NULL,
    AFFIRMATIVEACTIONSCORE decimal(18,2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FISCALYEARID, LEGALMUNICIPALITYID)
);

-- STATUSASSIGNEDCASELOAD: Mapping/StatusAssignedCaseLoadMapping.vb
CREATE TABLE STATUSASSIGNEDCASELOAD (
    AGENCYID varchar(3) NOT NULL,
    WICSTATUS varchar(1) NOT NULL,
    INFANTBREASTFED varchar(1) NULL,
    ASSIGNEDCASELOAD int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (AGENCYID, WICSTATUS)
);

-- STATUSASSIGNEDCASELOADSS: Mapping/MapperEntities.vb
CREATE TABLE STATUSASSIGNEDCASELOADSS (
    AGENCYID varchar(3) NOT NULL,
    SERVICESITEID varchar(3) NOT NULL,
    WICSTATUS varchar(1) NOT NULL,
    INFANTBREASTFED varchar(1) NULL,
    ASSIGNEDCASELOAD int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (AGENCYID, SERVICESITEID, WICSTATUS)
);

-- V_AGENCY_WICSTATUS_BASE_CASELOAD: 044 Mapping/AgencyCaseLoadListItemMapping.vb (ParticipantManager
-- GetAgencyCaseLoadListItems: 060 Assigned Caseload when caseloads are kept per agency, CASELOAD_BY_SERVICESITE off). In
-- the product a view: each agency with the caseload assigned to it (ASSIGNEDCASELOAD) and its part by WIC category
-- (STATUSASSIGNEDCASELOAD: P, C, I, N, B), 0 where none is kept, as V_CLINIC_WICSTATUS_BASE_CASELOAD has it per clinic.
CREATE VIEW V_AGENCY_WICSTATUS_BASE_CASELOAD AS
SELECT g.AGENCYID AS AgencyId, g.NAME AS AgencyName, COALESCE(a.TOTALASSIGNEDCASELOAD, 0) AS TotalAssignedCaseLoad,
       COALESCE((SELECT SUM(x.ASSIGNEDCASELOAD) FROM STATUSASSIGNEDCASELOAD x WHERE x.AGENCYID = g.AGENCYID AND x.WICSTATUS = 'P'), 0) AS PregnantCaseLoad,
       COALESCE((SELECT SUM(x.ASSIGNEDCASELOAD) FROM STATUSASSIGNEDCASELOAD x WHERE x.AGENCYID = g.AGENCYID AND x.WICSTATUS = 'C'), 0) AS ChildCaseLoad,
       COALESCE((SELECT SUM(x.ASSIGNEDCASELOAD) FROM STATUSASSIGNEDCASELOAD x WHERE x.AGENCYID = g.AGENCYID AND x.WICSTATUS = 'I'), 0) AS InfantCaseLoad,
       COALESCE((SELECT SUM(x.ASSIGNEDCASELOAD) FROM STATUSASSIGNEDCASELOAD x WHERE x.AGENCYID = g.AGENCYID AND x.WICSTATUS = 'N'), 0) AS NonBreastFeedingCaseLoad,
       COALESCE((SELECT SUM(x.ASSIGNEDCASELOAD) FROM STATUSASSIGNEDCASELOAD x WHERE x.AGENCYID = g.AGENCYID AND x.WICSTATUS = 'B'), 0) AS BreastFeedingCaseLoad
FROM AGENCY g
LEFT JOIN ASSIGNEDCASELOAD a ON a.AGENCYID = g.AGENCYID;

-- V_BF_CERTIFICATION_PERIODS (a view in the product; a table here): Mapping/BFCertificationPeriodsListItemMapping.vb
CREATE TABLE V_BF_CERTIFICATION_PERIODS (
    AgencyID varchar(3) NULL,
    AgencyName varchar(50) NULL,
    statecd varchar(2) NULL,
    CertEffectiveDate datetime NULL,
    ServiceSiteID varchar(3) NULL,
    CountBF1stSixMonthsOnWIC int NULL,
    CountBF1stSixMonthsNotOnWIC int NULL,
    CountBF2ndSixMonthsOnWIC int NULL,
    CountBF2ndSixMonthsNotOnWIC int NULL
);

-- V_BREASTFEEDING_STATISTICS (a view in the product; a table here): Mapping/SummaryStatisticsBreastfeedingListItemMapping.vb
CREATE TABLE V_BREASTFEEDING_STATISTICS (
    AGENCYID varchar(3) NULL,
    AGENCYNAME varchar(50) NULL,
    AGE3RDMONTHEVERBFYES int NULL,
    AGE3RDMONTHEVERBFNO int NULL,
    AGE3RDMONTHEVERBFUN int NULL,
    AGE3RDMONTHEVERBFINCOMP int NULL,
    AGE3RDMONTHMOM3MONPARTEVERBFYES int NULL,
    AGE3RDMONTHMOM3MONPARTEVERBFNO int NULL,
    AGE3RDMONTHMOM3MONPARTEVERBFUN int NULL,
    AGE3RDMONTHMOM3MONPARTEVERBFINCOMP int NULL,
    AGE1YEAREVERBFCURBFYES int NULL,
    AGE1YEAREVERBFCURBFNO int NULL,
    AGE1YEAREVERBFCURBFUN int NULL,
    AGE1YEAREVERBFCURBFINCOMP int NULL,
    AGE1YEARMOM3MONPARTEVERBFCURBFYES int NULL,
    AGE1YEARMOM3MONPARTEVERBFCURBFNO int NULL,
    AGE1YEARMOM3MONPARTEVERBFCURBFUN int NULL,
    AGE1YEARMOM3MONPARTEVERBFCURBFINCOMP int NULL,
    AGE24MONTHSEVERBFYES int NULL,
    AGE24MONTHSEVERBFNO int NULL,
    AGE24MONTHSEVERBFUN int NULL,
    AGE24MONTHSEVERBFINCOMP int NULL,
    AGE24MONTHSMOM3MONPARTEVERBFYES int NULL,
    AGE24MONTHSMOM3MONPARTEVERBFNO int NULL,
    AGE24MONTHSMOM3MONPARTEVERBFUN int NULL,
    AGE24MONTHSMOM3MONPARTEVERBFINCOMP int NULL,
    AGE1DAY int NULL,
    AGO8DRNRCG6TQLRBGK int NULL,
    AGE2TO3DAYS int NULL,
    AGN1QU8FHNFHUF2RDYPCFM int NULL,
    AGE4TO7DAYS int NULL,
    AGW0PT6NCBNKTI8SFXRBVN int NULL,
    AGE2WEEKS int NULL,
    AGC3RVFSSXWP8BQMZIXA int NULL,
    AGE3WEEKS int NULL,
    AGE8UUWHWUQU0RRSOSTO int NULL,
    AGE4TO8WEEKS int NULL,
    AGP4NL5KLRIXUOF0USANGHI int NULL,
    AGE3MONTHS int NULL,
    AGE3MONTHSMOM3MONPART int NULL,
    AGE3MONTHSSTILLBF int NULL,
    AGE3MONTHSSTILLBFMOM3MONPART int NULL,
    INCOMPLETE int NULL,
    INCOMPLETEMOM3MONPART int NULL,
    Agl0eaNpwwoDeopXQQjhUHSmm int NULL,
    Agi5gbVmlumXpdlDBIxaVPHh int NULL,
    Agf1leAbfntNzxjISCkvUXIj int NULL,
    Age3rdMonthEverBFCurBFInComp int NULL,
    Aga8znTlwsaFlp6LiwZjcwSgzbUISnuZCQsf int NULL,
    Agt9ivZktklZde7PzrKkasQwqoMXVddYDHw int NULL,
    Agp2qvUzogsHjn2TyaQkfvNfliWFZoxEXCf int NULL,
    Age3rdMonthMom3MonPartEverBFCurBFInComp int NULL
);

-- V_CASELOAD_ASSIGNED_COMP_ENROLLED (a view in the product; a table here): Mapping/CaseloadAssignedCompEnrolledListItemMapping.vb
CREATE TABLE V_CASELOAD_ASSIGNED_COMP_ENROLLED (
    SERVICESITEID varchar(3) NULL,
    SERVICESITENAME varchar(50) NULL,
    ASSIGNEDCASELOAD int NULL,
    ASSIGNEDCASELOADSTS int NULL,
    WICSTATUS varchar(1) NULL,
    WICSTATUSDESC varchar(8) NULL,
    WICSUBSTATUS varchar(1) NULL,
    WICSUBSTATUSDESC varchar(20) NULL,
    POSTPARTSTATUS varchar(1) NULL,
    POSTPARTSTATUSDESC varchar(17) NULL,
    PRIORITYGROUP varchar(1) NULL,
    PRIORITYGROUPDESC varchar(9) NULL,
    PRIORITY int NULL,
    PRIORITYDESC int NULL,
    CLCOUNT int NULL,
    PARTICIPATIONCYM int NULL
);

-- V_CASELOAD_ASSIGNED_COMP_REPORTED (a view in the product; a table here): Mapping/CaseloadAssignedCompReportedListItemMapping.vb
CREATE TABLE V_CASELOAD_ASSIGNED_COMP_REPORTED (
    SERVICESITEID varchar(3) NULL,
    SERVICESITENAME varchar(50) NULL,
    ASSIGNEDCASELOAD int NULL,
    ASSIGNEDCASELOADSTS int NULL,
    WICSTATUS varchar(1) NULL,
    WICSTATUSDESC varchar(8) NULL,
    WICSUBSTATUS varchar(1) NULL,
    WICSUBSTATUSDESC varchar(20) NULL,
    POSTPARTSTATUS varchar(1) NULL,
    POSTPARTSTATUSDESC varchar(17) NULL,
    PRIORITYGROUP varchar(1) NULL,
    PRIORITYGROUPDESC varchar(9) NULL,
    PRIORITY int NULL,
    PRIORITYDESC int NULL,
    CLCOUNT int NULL,
    PARTICIPATIONCYM int NULL
);

-- V_CLINIC_WICSTATUS_BASE_CASELOAD: 044 Mapping/ClinicCaseLoadListItemMapping.vb (ParticipantManager.GetClinicCaseLoadListItems,
-- 060 Assigned Caseload). In the product a view: each clinic (SERVICESITE) with the caseload assigned to it
-- (ASSIGNEDCASELOADSS) and its part by WIC category (STATUSASSIGNEDCASELOADSS: P, C, I, N, B), 0 where none is kept;
-- 060 Edit Assigned Caseload saves both tables (ParticipantManager.SaveClinicCaseLoad).
CREATE VIEW V_CLINIC_WICSTATUS_BASE_CASELOAD AS
SELECT s.SERVICESITEID AS ServiceSiteId, COALESCE(a.TOTALASSIGNEDCASELOAD, 0) AS TotalAssignedCaseLoad,
       COALESCE((SELECT SUM(x.ASSIGNEDCASELOAD) FROM STATUSASSIGNEDCASELOADSS x WHERE x.AGENCYID = s.AGENCYID AND x.SERVICESITEID = s.SERVICESITEID AND x.WICSTATUS = 'P'), 0) AS PregnantCaseLoad,
       COALESCE((SELECT SUM(x.ASSIGNEDCASELOAD) FROM STATUSASSIGNEDCASELOADSS x WHERE x.AGENCYID = s.AGENCYID AND x.SERVICESITEID = s.SERVICESITEID AND x.WICSTATUS = 'C'), 0) AS ChildCaseLoad,
       COALESCE((SELECT SUM(x.ASSIGNEDCASELOAD) FROM STATUSASSIGNEDCASELOADSS x WHERE x.AGENCYID = s.AGENCYID AND x.SERVICESITEID = s.SERVICESITEID AND x.WICSTATUS = 'I'), 0) AS InfantCaseLoad,
       COALESCE((SELECT SUM(x.ASSIGNEDCASELOAD) FROM STATUSASSIGNEDCASELOADSS x WHERE x.AGENCYID = s.AGENCYID AND x.SERVICESITEID = s.SERVICESITEID AND x.WICSTATUS = 'N'), 0) AS NonBreastFeedingCaseLoad,
       COALESCE((SELECT SUM(x.ASSIGNEDCASELOAD) FROM STATUSASSIGNEDCASELOADSS x WHERE x.AGENCYID = s.AGENCYID AND x.SERVICESITEID = s.SERVICESITEID AND x.WICSTATUS = 'B'), 0) AS BreastFeedingCaseLoad,
       s.AGENCYID AS AgencyId, s.SERVICESITENAME AS ServiceSiteName
FROM SERVICESITE s
LEFT JOIN ASSIGNEDCASELOADSS a ON a.AGENCYID = s.AGENCYID AND a.SERVICESITEID = s.SERVICESITEID;

-- V_COMP_PRE_POST_NATAL_CERT (a view in the product; a table here): Mapping/MapperEntities.vb
CREATE TABLE V_COMP_PRE_POST_NATAL_CERT (
    AgencyId varchar(3) NULL,
    AgencyName varchar(50) NULL,
    StateCd varchar(2) NULL,
    ServiceSiteId varchar(3) NULL,
    CountNBFOnWIC int NULL,
    CountNBFNotOnWIC int NULL,
    CountBFOnWIC int NULL,
    CountBFNotOnWIC int NULL,
    CertEffectiveDate datetime NULL
);


-- V_DUAL_PARTICIPATION: the query text of the dual participation file (044 CaseLoadManager.GetDualParticipationFileItems
-- fills [FROMDATE] and [TODATE], short dates): each benefit set redeemed (paid) whose first day to use falls in the
-- period, with its participant (the household's mailing address, the certification's start, due and termination dates, the last check's
-- last day to use), the set's WIC status, days to use, issue date, participation month and last paid date.
CREATE VIEW V_DUAL_PARTICIPATION AS
SELECT 'SELECT m.STATEWICID, m.LASTNAME, m.FIRSTNAME, m.MIDDLEINITIAL, m.DATEOFBIRTH, h.MAILADDRESS, h.MAILCITY, h.MAILSTATE,
 m.CERTSTARTDATE AS CERTEFFECTIVEDATE, m.CERTIFICATIONDUEDATE AS CERTENDDATE, m.TERMINATEDDATE AS CERTTERMDATE, s.WICSTATUS,
 s.FIRSTUSEDATE, s.LASTUSEDATE, s.ISSUEDDATE AS IssuedDate, s.PARTICIPATIONDATE AS ParticipationDate,
 p.PaidDate, m.LASTCHECKLDTU AS LastCheckLastDateToUse
FROM FOODINSTRUMENTSET s
JOIN (SELECT FOODINSTRUMENTSETID, MAX(PAIDDATE) AS PaidDate FROM FOODINSTRUMENT WHERE PAIDDATE IS NOT NULL
 GROUP BY FOODINSTRUMENTSETID) p ON p.FOODINSTRUMENTSETID = s.FOODINSTRUMENTSETID
JOIN MEMBER m ON m.STATEWICID = s.STATEWICID
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
WHERE s.FIRSTUSEDATE >= CONVERT(datetime, ''[FROMDATE]'') AND s.FIRSTUSEDATE < DATEADD(day, 1, CONVERT(datetime, ''[TODATE]''))
ORDER BY m.STATEWICID, s.FIRSTUSEDATE' AS SQLTEXT;

-- V_ENROLLMENT_CASES (a view in the product; a table here): Mapping/DualParticipationCasesListItemMapping.vb
CREATE TABLE V_ENROLLMENT_CASES (
    AGENCYID1 varchar(3) NULL,
    AGENCYNAME varchar(50) NULL,
    PARTINVESTIGATIONCD1 varchar(2) NULL,
    PARTINVESTIGATIONDT1 datetime NULL,
    SERVICESITE1 varchar(3) NULL,
    STATEWICID1 varchar(8) NULL,
    WICSTATUS1 varchar(1) NULL,
    PARTICIPATIONCYM1 int NULL,
    CERTEFFECTIVEDATE1 datetime NULL,
    PARTSTARTDATE1 datetime NULL,
    GENDER1 varchar(1) NULL,
    DATEOFBIRTH1 datetime NULL,
    LIVFSTR1 varchar(1) NULL,
    WEIGHTPOUNDS1 int NULL,
    WEIGHTOUNCES1 int NULL,
    LASTNAME1 varchar(25) NULL,
    FIRSTNAME1 varchar(20) NULL,
    MIDDLEINITIAL1 varchar(1) NULL,
    AUTHLASTNAME1 varchar(25) NULL,
    AUTHFIRSTNAME1 varchar(20) NULL,
    MIDINITIAL1 varchar(1) NULL,
    ADDRESS1 varchar(50) NULL,
    CITY1 varchar(30) NULL,
    AGENCYID2 varchar(3) NULL,
    PARTINVESTIGATIONCD2 varchar(2) NULL,
    PARTINVESTIGATIONDT datetime NULL,
    SERVICESITE2 varchar(3) NULL,
    STATEWICID2 varchar(8) NULL,
    WICSTATUS2 varchar(1) NULL,
    PARTICIPATIONCYM2 int NULL,
    CERTEFFECTIVEDATE2 datetime NULL,
    PARTSTARTDATE2 datetime NULL,
    GENDER2 varchar(1) NULL,
    DATEOFBIRTH2 datetime NULL,
    LIVFSTR2 varchar(1) NULL,
    WEIGHTPOUNDS int NULL,
    WEIGHTOUNCES int NULL,
    LASTNAME2 varchar(25) NULL,
    FIRSTNAME2 varchar(20) NULL,
    MIDDLEINITIAL2 varchar(1) NULL,
    AUTHLASTNAME2 varchar(25) NULL,
    AUTHFIRSTNAME2 varchar(20) NULL,
    MIDINITIAL2 varchar(1) NULL,
    ADDRESS2 varchar(50) NULL,
    CITY2 varchar(30) NULL
);

-- V_FI_REDEMPTIONS (a view in the product; a table here): Mapping/FIRedemptionListItemMapping.vb
CREATE TABLE V_FI_REDEMPTIONS (
    AGENCYID varchar(3) NULL,
    AGENCYNAME varchar(50) NULL,
    SERVICESITEID varchar(3) NULL,
    SERVICESITENAME varchar(50) NULL,
    WICSTATUS varchar(20) NULL,
    FOODINSTRUMENTTYPE varchar(5) NULL,
    PRIORITY varchar(1) NULL,
    FIAMOUNTREDEEMED decimal(18,2) NULL,
    FITYPENUMISSUED int NULL,
    FITYPEREDEEMED int NULL,
    TOTALFIISSUED int NULL,
    TOTALFIREDEEMED int NULL,
    PAIDDATE datetime NULL
);

-- V_FI_RECS_SQLTEXT: the query text of the FI Redemption report (044 CaseLoadManager.GetFIRedemptions fills [YRMON], the
-- participation month CCYYMM, and the agency, clinic, WIC status and priority chosen, or comments their lines out with
-- [COMMENT...] = '--'): the instruments of the month's sets by agency, clinic, status, priority and instrument type, those
-- issued and redeemed (paid) and the amount paid, with the group's totals over all its types.
CREATE VIEW V_FI_RECS_SQLTEXT AS
SELECT 'SELECT g.AGENCYID, g.AGENCYNAME, g.SERVICESITEID, g.SERVICESITENAME, g.WICSTATUS, g.PRIORITY, g.FOODINSTRUMENTTYPE,
 g.FITYPENUMISSUED, g.FITYPENUMREDEEMED, g.FIAMOUNTREDEEMED, t.TOTALFIISSUED, t.TOTALFIREDEEMED
FROM (SELECT AGENCYID, AGENCYNAME, SERVICESITEID, SERVICESITENAME, WICSTATUS, PRIORITY, FOODINSTRUMENTTYPE,
 COUNT(*) AS FITYPENUMISSUED, SUM(REDEEMED) AS FITYPENUMREDEEMED, SUM(PAIDAMT) AS FIAMOUNTREDEEMED
 FROM (SELECT s.AGENCYID, a.NAME AS AGENCYNAME, s.SERVICESITEID, ss.SERVICESITENAME, s.WICSTATUS, s.PRIORITY, f.FOODINSTRUMENTTYPE,
  f.PAIDAMT, CASE WHEN f.PAIDDATE IS NULL THEN 0 ELSE 1 END AS REDEEMED
  FROM FOODINSTRUMENTSET s JOIN FOODINSTRUMENT f ON f.FOODINSTRUMENTSETID = s.FOODINSTRUMENTSETID
  JOIN AGENCY a ON a.AGENCYID = s.AGENCYID JOIN SERVICESITE ss ON ss.AGENCYID = s.AGENCYID AND ss.SERVICESITEID = s.SERVICESITEID
  WHERE s.PARTICIPATIONDATE = ''[YRMON]''
[COMMENTAGENCYID]  AND s.AGENCYID = ''[AGENCYID]''
[COMMENTCLINICID]  AND s.SERVICESITEID = ''[CLINICID]''
[COMMENTWICSTATUS]  AND s.WICSTATUS = ''[WICSTATUS]''
[COMMENTPRIORITY]  AND s.PRIORITY = ''[PRIORITY]''
  ) i
 GROUP BY AGENCYID, AGENCYNAME, SERVICESITEID, SERVICESITENAME, WICSTATUS, PRIORITY, FOODINSTRUMENTTYPE) g
JOIN (SELECT s.AGENCYID, s.SERVICESITEID, s.WICSTATUS, s.PRIORITY, COUNT(*) AS TOTALFIISSUED,
  SUM(CASE WHEN f.PAIDDATE IS NULL THEN 0 ELSE 1 END) AS TOTALFIREDEEMED
  FROM FOODINSTRUMENTSET s JOIN FOODINSTRUMENT f ON f.FOODINSTRUMENTSETID = s.FOODINSTRUMENTSETID
  WHERE s.PARTICIPATIONDATE = ''[YRMON]''
[COMMENTAGENCYID]  AND s.AGENCYID = ''[AGENCYID]''
[COMMENTCLINICID]  AND s.SERVICESITEID = ''[CLINICID]''
[COMMENTWICSTATUS]  AND s.WICSTATUS = ''[WICSTATUS]''
[COMMENTPRIORITY]  AND s.PRIORITY = ''[PRIORITY]''
  GROUP BY s.AGENCYID, s.SERVICESITEID, s.WICSTATUS, s.PRIORITY) t
 ON t.AGENCYID = g.AGENCYID AND t.SERVICESITEID = g.SERVICESITEID AND IFNULL(t.WICSTATUS, '''') = IFNULL(g.WICSTATUS, '''')
 AND IFNULL(t.PRIORITY, '''') = IFNULL(g.PRIORITY, '''')' AS SQLTEXT;

-- V_FORMULA_USAGE_ITEMS: the query text of the Formula Usage report (044 CaseLoadManager.GetFormualUsageItems, 062
-- frmStateOfficeReportList): the formula (food distribution items of base category A) issued to each participant (the household's mailing address) on
-- the instruments of the participation month ([PartYrMon], CCYYMM, which the caller fills), by the set's agency, clinic,
-- WIC status and instrument type: instruments issued and redeemed (paid), the amount paid, the participant and address;
-- the caller puts the chosen agency, clinic, status and formula (FIS./FDI. columns) for [AddConstraints].
CREATE VIEW V_FORMULA_USAGE_ITEMS AS
SELECT 'SELECT FIS.PARTICIPATIONDATE AS ParticipationDate, FIS.WICSTATUS, FI.FOODINSTRUMENTTYPE,
 FDI.DESCRIPTION AS FORMULADESCRIPTION, COUNT(DISTINCT FI.FOODINSTRUMENTID) AS FITYPENUMISSUED,
 COUNT(DISTINCT CASE WHEN FI.PAIDDATE IS NOT NULL THEN FI.FOODINSTRUMENTID END) AS FITYPEREDEEMED,
 COUNT(DISTINCT FIS.STATEWICID) AS PARTICIPANTISSUED, SUM(FI.PAIDAMT) AS FIAMOUNTREDEEMED,
 M.FIRSTNAME AS FirstName, M.LASTNAME AS LastName, M.MIDDLEINITIAL AS MiddleInitial,
 ISNULL(H.MAILADDRESS, '''') AS Address, ISNULL(H.MAILCITY, '''') AS City, ISNULL(H.MAILSTATE, '''') AS StateCD, ISNULL(H.MAILZIP, '''') AS Zip,
 ISNULL(WS.DESCRIPTION, FIS.WICSTATUS) AS WICSTATUSDESC, A.AGENCYID, A.NAME AS AGENCYNAME, S.SERVICESITEID, S.SERVICESITENAME,
 FDI.DISTRIBUTIONITEMID AS DistributionItemID
FROM FOODINSTRUMENTSET FIS
JOIN FOODINSTRUMENT FI ON FI.FOODINSTRUMENTSETID = FIS.FOODINSTRUMENTSETID
JOIN FOODINSTRUMENTITEM FII ON FII.FOODINSTRUMENTID = FI.FOODINSTRUMENTID
JOIN FOODDISTRIBUTIONITEM FDI ON FDI.DISTRIBUTIONITEMID = FII.DISTRIBUTIONITEMID AND FDI.BASEFOODCATEGORYID = ''A''
JOIN MEMBER M ON M.STATEWICID = FIS.STATEWICID
LEFT JOIN HOUSEHOLD H ON H.HOUSEHOLDID = M.HOUSEHOLDID
LEFT JOIN WICSTATUS WS ON WS.WICSTATUS = FIS.WICSTATUS
JOIN AGENCY A ON A.AGENCYID = FIS.AGENCYID
JOIN SERVICESITE S ON S.AGENCYID = FIS.AGENCYID AND S.SERVICESITEID = FIS.SERVICESITEID
WHERE FIS.PARTICIPATIONDATE = ''[PartYrMon]'' AND [AddConstraints]
GROUP BY FIS.PARTICIPATIONDATE, FIS.WICSTATUS, FI.FOODINSTRUMENTTYPE, FDI.DESCRIPTION, FIS.STATEWICID, M.FIRSTNAME, M.LASTNAME,
 M.MIDDLEINITIAL, H.MAILADDRESS, H.MAILCITY, H.MAILSTATE, H.MAILZIP, WS.DESCRIPTION, A.AGENCYID, A.NAME, S.SERVICESITEID, S.SERVICESITENAME,
 FDI.DISTRIBUTIONITEMID' AS SQLTEXT;

-- V_GOALSETTING, V_GOALSETTING_STATE: the query texts of the Goal Setting report (044 CaseLoadManager.GetGoalSettingReportItems,
-- 062 frmStateOfficeReportList): the goals set with participants (GOALCONTACT) in the period ('[BeginRptDate]' up to
-- '[EndRptDate]', which the caller fills with dates), by the member's agency and clinic (V_GOALSETTING; the caller puts
-- "AND C.AgencyId = n" / "AND C.ServiceSiteId = n" for [Agency_Clause] / [ServiceSite_Clause], numbers, so C's ids are
-- numbers) or statewide (V_GOALSETTING_STATE), the goal (its WIC status's goal dictionary) and WIC status (a number, as the
-- list item holds it: 1 pregnant, 2 breastfeeding, 3 not breastfeeding, 4 infant, 5 child): the goals set,
-- and how many and what percent have result 1 to 6 (dictionary GOALRESULT, the caller's GOALNAME1-6) or none (7).
CREATE VIEW V_GOALSETTING AS
SELECT 'SELECT a.AGENCYID, a.NAME AS AGENCYNAME, s.SERVICESITEID, s.SERVICESITENAME, C.GOALDESCRIPTION,
 CASE C.WICSTATUS WHEN ''P'' THEN 1 WHEN ''B'' THEN 2 WHEN ''N'' THEN 3 WHEN ''I'' THEN 4 WHEN ''C'' THEN 5 ELSE 0 END AS WICSTATUS,
 COUNT(*) AS SETGOALCOUNT,
 SUM(CASE WHEN C.GOALRESULT = ''1'' THEN 1 ELSE 0 END) AS GOALRESULT1,
 SUM(CASE WHEN C.GOALRESULT = ''2'' THEN 1 ELSE 0 END) AS GOALRESULT2,
 SUM(CASE WHEN C.GOALRESULT = ''3'' THEN 1 ELSE 0 END) AS GOALRESULT3,
 SUM(CASE WHEN C.GOALRESULT = ''4'' THEN 1 ELSE 0 END) AS GOALRESULT4,
 SUM(CASE WHEN C.GOALRESULT = ''5'' THEN 1 ELSE 0 END) AS GOALRESULT5,
 SUM(CASE WHEN C.GOALRESULT = ''6'' THEN 1 ELSE 0 END) AS GOALRESULT6,
 SUM(CASE WHEN ISNULL(C.GOALRESULT, '''') NOT IN (''1'', ''2'', ''3'', ''4'', ''5'', ''6'') THEN 1 ELSE 0 END) AS GOALRESULT7,
 CAST(100 * SUM(CASE WHEN C.GOALRESULT = ''1'' THEN 1 ELSE 0 END) / COUNT(*) AS int) AS GOALRESULTPERCENT1,
 CAST(100 * SUM(CASE WHEN C.GOALRESULT = ''2'' THEN 1 ELSE 0 END) / COUNT(*) AS int) AS GOALRESULTPERCENT2,
 CAST(100 * SUM(CASE WHEN C.GOALRESULT = ''3'' THEN 1 ELSE 0 END) / COUNT(*) AS int) AS GOALRESULTPERCENT3,
 CAST(100 * SUM(CASE WHEN C.GOALRESULT = ''4'' THEN 1 ELSE 0 END) / COUNT(*) AS int) AS GOALRESULTPERCENT4,
 CAST(100 * SUM(CASE WHEN C.GOALRESULT = ''5'' THEN 1 ELSE 0 END) / COUNT(*) AS int) AS GOALRESULTPERCENT5,
 CAST(100 * SUM(CASE WHEN C.GOALRESULT = ''6'' THEN 1 ELSE 0 END) / COUNT(*) AS int) AS GOALRESULTPERCENT6,
 CAST(100 * SUM(CASE WHEN ISNULL(C.GOALRESULT, '''') NOT IN (''1'', ''2'', ''3'', ''4'', ''5'', ''6'') THEN 1 ELSE 0 END) / COUNT(*) AS int) AS GOALRESULTPERCENT7
FROM (SELECT CAST(m.AGENCYID AS int) AS AgencyId, CAST(m.SERVICESITEID AS int) AS ServiceSiteId, m.AGENCYID AS AGENCYCD,
        m.SERVICESITEID AS SITECD, g.WICSTATUS, g.CONTACTDATE, g.GOALRESULT,
        (SELECT d.DESCRIPTION FROM REFERENCEDICTIONARY d WHERE d.EXTERNALID = g.GOAL
          AND d.CATEGORY = CASE g.WICSTATUS WHEN ''I'' THEN ''INFANTGOAL'' WHEN ''C'' THEN ''CHILDGOAL'' ELSE ''WOMANGOAL'' END) AS GOALDESCRIPTION
       FROM GOALCONTACT g JOIN MEMBER m ON m.STATEWICID = g.STATEWICID) C
JOIN AGENCY a ON a.AGENCYID = C.AGENCYCD
JOIN SERVICESITE s ON s.AGENCYID = C.AGENCYCD AND s.SERVICESITEID = C.SITECD
WHERE C.CONTACTDATE >= ''[BeginRptDate]'' AND C.CONTACTDATE < ''[EndRptDate]'' [Agency_Clause] [ServiceSite_Clause]
GROUP BY a.AGENCYID, a.NAME, s.SERVICESITEID, s.SERVICESITENAME, C.GOALDESCRIPTION, C.WICSTATUS' AS SQLTEXT;

CREATE VIEW V_GOALSETTING_STATE AS
SELECT 'SELECT ''ST'' AS AGENCYID, ''Statewide'' AS AGENCYNAME, '''' AS SERVICESITEID, '''' AS SERVICESITENAME, C.GOALDESCRIPTION,
 CASE C.WICSTATUS WHEN ''P'' THEN 1 WHEN ''B'' THEN 2 WHEN ''N'' THEN 3 WHEN ''I'' THEN 4 WHEN ''C'' THEN 5 ELSE 0 END AS WICSTATUS,
 COUNT(*) AS SETGOALCOUNT,
 SUM(CASE WHEN C.GOALRESULT = ''1'' THEN 1 ELSE 0 END) AS GOALRESULT1,
 SUM(CASE WHEN C.GOALRESULT = ''2'' THEN 1 ELSE 0 END) AS GOALRESULT2,
 SUM(CASE WHEN C.GOALRESULT = ''3'' THEN 1 ELSE 0 END) AS GOALRESULT3,
 SUM(CASE WHEN C.GOALRESULT = ''4'' THEN 1 ELSE 0 END) AS GOALRESULT4,
 SUM(CASE WHEN C.GOALRESULT = ''5'' THEN 1 ELSE 0 END) AS GOALRESULT5,
 SUM(CASE WHEN C.GOALRESULT = ''6'' THEN 1 ELSE 0 END) AS GOALRESULT6,
 SUM(CASE WHEN ISNULL(C.GOALRESULT, '''') NOT IN (''1'', ''2'', ''3'', ''4'', ''5'', ''6'') THEN 1 ELSE 0 END) AS GOALRESULT7,
 CAST(100 * SUM(CASE WHEN C.GOALRESULT = ''1'' THEN 1 ELSE 0 END) / COUNT(*) AS int) AS GOALRESULTPERCENT1,
 CAST(100 * SUM(CASE WHEN C.GOALRESULT = ''2'' THEN 1 ELSE 0 END) / COUNT(*) AS int) AS GOALRESULTPERCENT2,
 CAST(100 * SUM(CASE WHEN C.GOALRESULT = ''3'' THEN 1 ELSE 0 END) / COUNT(*) AS int) AS GOALRESULTPERCENT3,
 CAST(100 * SUM(CASE WHEN C.GOALRESULT = ''4'' THEN 1 ELSE 0 END) / COUNT(*) AS int) AS GOALRESULTPERCENT4,
 CAST(100 * SUM(CASE WHEN C.GOALRESULT = ''5'' THEN 1 ELSE 0 END) / COUNT(*) AS int) AS GOALRESULTPERCENT5,
 CAST(100 * SUM(CASE WHEN C.GOALRESULT = ''6'' THEN 1 ELSE 0 END) / COUNT(*) AS int) AS GOALRESULTPERCENT6,
 CAST(100 * SUM(CASE WHEN ISNULL(C.GOALRESULT, '''') NOT IN (''1'', ''2'', ''3'', ''4'', ''5'', ''6'') THEN 1 ELSE 0 END) / COUNT(*) AS int) AS GOALRESULTPERCENT7
FROM (SELECT CAST(m.AGENCYID AS int) AS AgencyId, CAST(m.SERVICESITEID AS int) AS ServiceSiteId, m.AGENCYID AS AGENCYCD,
        m.SERVICESITEID AS SITECD, g.WICSTATUS, g.CONTACTDATE, g.GOALRESULT,
        (SELECT d.DESCRIPTION FROM REFERENCEDICTIONARY d WHERE d.EXTERNALID = g.GOAL
          AND d.CATEGORY = CASE g.WICSTATUS WHEN ''I'' THEN ''INFANTGOAL'' WHEN ''C'' THEN ''CHILDGOAL'' ELSE ''WOMANGOAL'' END) AS GOALDESCRIPTION
       FROM GOALCONTACT g JOIN MEMBER m ON m.STATEWICID = g.STATEWICID) C
WHERE C.CONTACTDATE >= ''[BeginRptDate]'' AND C.CONTACTDATE < ''[EndRptDate]''
GROUP BY C.GOALDESCRIPTION, C.WICSTATUS' AS SQLTEXT;

-- V_PARTICIPANT_FOODINSTRUMENT_ISSUED: the query text of the Number of Participants Issued Food Instruments report (044
-- CaseLoadManager.GetParticipantIssuedFI): by agency, WIC status, amount breastfed (the set's sub-status) and priority, the
-- participants with a benefit set of each of the eighteen participation months up to the chosen one (CL_Count the chosen
-- month, CL1_Count the month before ... CL17_Count). The caller fills STARTDATE (the first month, CCYYMM) and ENDDATE (the
-- chosen one); it also replaces STARTCYM1-18, which this text leaves out.
CREATE VIEW V_PARTICIPANT_FOODINSTRUMENT_ISSUED AS
SELECT 'SELECT s.AGENCYID AS AgencyID, a.NAME AS AgencyName, s.WICSTATUS AS WICStatus, SUBSTRING(ISNULL(w.Description, ''''), 1, 10) AS WICStatusDesc,
 ISNULL(s.AMOUNTBREASTFED, '''') AS WICSubStatus, SUBSTRING(ISNULL(b.DESCRIPTION, ''''), 1, 20) AS WICSubStatusDesc,
 ISNULL(s.PRIORITY, '''') AS Priority, ''Priority '' + ISNULL(s.PRIORITY, '''') AS PriorityDesc,
 COUNT(DISTINCT CASE WHEN s.MONTHSBACK = 17 THEN s.STATEWICID END) AS CL17_Count,
 COUNT(DISTINCT CASE WHEN s.MONTHSBACK = 16 THEN s.STATEWICID END) AS CL16_Count,
 COUNT(DISTINCT CASE WHEN s.MONTHSBACK = 15 THEN s.STATEWICID END) AS CL15_Count,
 COUNT(DISTINCT CASE WHEN s.MONTHSBACK = 14 THEN s.STATEWICID END) AS CL14_Count,
 COUNT(DISTINCT CASE WHEN s.MONTHSBACK = 13 THEN s.STATEWICID END) AS CL13_Count,
 COUNT(DISTINCT CASE WHEN s.MONTHSBACK = 12 THEN s.STATEWICID END) AS CL12_Count,
 COUNT(DISTINCT CASE WHEN s.MONTHSBACK = 11 THEN s.STATEWICID END) AS CL11_Count,
 COUNT(DISTINCT CASE WHEN s.MONTHSBACK = 10 THEN s.STATEWICID END) AS CL10_Count,
 COUNT(DISTINCT CASE WHEN s.MONTHSBACK = 9 THEN s.STATEWICID END) AS CL9_Count,
 COUNT(DISTINCT CASE WHEN s.MONTHSBACK = 8 THEN s.STATEWICID END) AS CL8_Count,
 COUNT(DISTINCT CASE WHEN s.MONTHSBACK = 7 THEN s.STATEWICID END) AS CL7_Count,
 COUNT(DISTINCT CASE WHEN s.MONTHSBACK = 6 THEN s.STATEWICID END) AS CL6_Count,
 COUNT(DISTINCT CASE WHEN s.MONTHSBACK = 5 THEN s.STATEWICID END) AS CL5_Count,
 COUNT(DISTINCT CASE WHEN s.MONTHSBACK = 4 THEN s.STATEWICID END) AS CL4_Count,
 COUNT(DISTINCT CASE WHEN s.MONTHSBACK = 3 THEN s.STATEWICID END) AS CL3_Count,
 COUNT(DISTINCT CASE WHEN s.MONTHSBACK = 2 THEN s.STATEWICID END) AS CL2_Count,
 COUNT(DISTINCT CASE WHEN s.MONTHSBACK = 1 THEN s.STATEWICID END) AS CL1_Count,
 COUNT(DISTINCT CASE WHEN s.MONTHSBACK = 0 THEN s.STATEWICID END) AS CL_Count
FROM (SELECT x.AGENCYID, x.WICSTATUS, x.AMOUNTBREASTFED, x.PRIORITY, x.STATEWICID,
        (ENDDATE / 100) * 12 + ENDDATE % 100 - ((CAST(x.PARTICIPATIONDATE AS int) / 100) * 12 + CAST(x.PARTICIPATIONDATE AS int) % 100) AS MONTHSBACK
       FROM FOODINSTRUMENTSET x
       WHERE CAST(x.PARTICIPATIONDATE AS int) BETWEEN STARTDATE AND ENDDATE
         AND EXISTS (SELECT 1 FROM FOODINSTRUMENT f WHERE f.FOODINSTRUMENTSETID = x.FOODINSTRUMENTSETID)) s
JOIN AGENCY a ON a.AGENCYID = s.AGENCYID
LEFT JOIN WICSTATUS w ON w.WICSTATUS = s.WICSTATUS
LEFT JOIN REFERENCEDICTIONARY b ON b.CATEGORY = ''BFAMOUNT'' AND b.EXTERNALID = s.AMOUNTBREASTFED
GROUP BY s.AGENCYID, a.NAME, s.WICSTATUS, w.Description, s.AMOUNTBREASTFED, b.DESCRIPTION, s.PRIORITY
ORDER BY s.AGENCYID, s.WICSTATUS, s.AMOUNTBREASTFED, s.PRIORITY' AS SQLTEXT;

-- V_INCOME_ELIGIBILITY (a view in the product; a table here): Mapping/IncomeEligibilityListItemMapping.vb
CREATE TABLE V_INCOME_ELIGIBILITY (
    AgencyID varchar(3) NULL,
    AgencyName varchar(50) NULL,
    ServiceSiteID varchar(3) NULL,
    ServiceSiteName varchar(50) NULL,
    WICStatus varchar(1) NULL,
    WICStatusDescription varchar(8) NULL,
    RaceEthnicity varchar(3) NULL,
    RaceDescription varchar(135) NULL,
    ProofOfIncome varchar(1) NULL,
    ProofOfIncomeDescription varchar(135) NULL,
    WICSubStatus varchar(8) NULL,
    WicSubStatusDescription varchar(27) NULL,
    PriorityDescription varchar(16) NULL,
    CertificationPriority varchar(1) NULL,
    Poverty100 int NULL,
    Poverty125 int NULL,
    Poverty175 int NULL,
    Poverty185 int NULL,
    Poverty250 int NULL,
    PovertyAbove250 int NULL
);

-- V_MIGRANT_ENROLLMENT (a view in the product; a table here): Mapping/MigrantReportListItemMapping.vb
CREATE TABLE V_MIGRANT_ENROLLMENT (
    AGENCYID varchar(3) NULL,
    AGENCYNAME varchar(50) NULL,
    PRIORITY varchar(1) NULL,
    RACEETHNICITY varchar(3) NULL,
    RACEDESC varchar(135) NULL,
    COUNTPREGNANT int NULL,
    COUNTBREASTFED int NULL,
    COUNTNONBREASTFED int NULL,
    COUNTINFANTS int NULL,
    COUNTCHILDREN int NULL,
    ParticipationCYM int NULL
);

-- V_MONTHLY_TERMINATION_SUMMARY (a view in the product; a table here): Mapping/MonthlyTerminationSummaryListItemMapping.vb
CREATE TABLE V_MONTHLY_TERMINATION_SUMMARY (
    AGENCYID varchar(3) NULL,
    SERVICESITEID varchar(3) NULL,
    TERMREASON varchar(2) NULL,
    TERMREASONDESC varchar(135) NULL,
    COUNTPREGNANT int NULL,
    COUNTBREASTFED int NULL,
    COUNTNONBREASTFED int NULL,
    COUNTINFANTS int NULL,
    COUNTCHILDREN int NULL,
    NAME varchar(50) NULL,
    servicesitename varchar(50) NULL
);

-- V_NON_PARTICIPATION_REASON (a view in the product; a table here): Mapping/NonParticipationReasonListItemMapping.vb
CREATE TABLE V_NON_PARTICIPATION_REASON (
    AGENCYID varchar(3) NULL,
    AGENCYNAME varchar(50) NULL,
    statecd varchar(2) NULL,
    CERTTERMREASON varchar(1) NULL,
    CERTTERMDESC varchar(135) NULL,
    WOMENP int NULL,
    WOMENB int NULL,
    WOMENN int NULL,
    INFANTS int NULL,
    CHILDREN int NULL,
    CERTTERMDATE datetime NULL
);

-- V_PARTICIPANTS_FI_ISSUED (a view in the product; a table here): Mapping/ParticipantIssuedFIListItemMapping.vb
CREATE TABLE V_PARTICIPANTS_FI_ISSUED (
    SERVICESITEID varchar(3) NULL,
    SERVICESITENAME varchar(50) NULL,
    WICSTATUS varchar(1) NULL,
    WICSTATUSDESC varchar(8) NULL,
    WICSUBSTATUS varchar(1) NULL,
    WICSUBSTATUSDESC varchar(17) NULL,
    PRIORITY varchar(1) NULL,
    PRIORITYDESC varchar(10) NULL,
    PARTICIPATIONCYM int NULL,
    CLCount int NULL
);

-- V_REPORTED_PARTICIPATION_UNDUP (a view in the product; a table here): Mapping/ParticipationUndupListItemMapping.vb
CREATE TABLE V_REPORTED_PARTICIPATION_UNDUP (
    SERVICESITEID varchar(3) NULL,
    SERVICESITENAME varchar(50) NULL,
    WICSTATUS varchar(1) NULL,
    PARTICIPATIONCYM int NULL,
    FISCALYEAR int NULL
);

-- V_REPORTED_VS_CASELOAD_ASSIGNED (a view in the product; a table here): Mapping/ReportedVsCaseloadAssignedListItemMapping.vb
CREATE TABLE V_REPORTED_VS_CASELOAD_ASSIGNED (
    COUNTY varchar(3) NULL,
    COUNTYDESC varchar(50) NULL,
    SERVICESITEID varchar(3) NULL,
    SERVICESITENAME varchar(50) NULL,
    WICSTATUS varchar(1) NULL,
    WICSTATUSDESC varchar(8) NULL,
    MUNICIPALITY varchar(3) NULL,
    MUNICIPALITYDESC varchar(135) NULL,
    WICSTATUSORDER int NULL,
    CASELOADASSIGNED int NULL,
    RPTDPARTIC int NULL,
    PARTICIPATIONCYM int NULL
);

-- V_RISKFACTOR_AT_CERTIFICATION_CHILD (a view in the product; a table here): Mapping/RiskFactorAtCertChildListItemMapping.vb
CREATE TABLE V_RISKFACTOR_AT_CERTIFICATION_CHILD (
    AgencyID varchar(3) NULL,
    AgencyName varchar(50) NULL,
    StateCd varchar(2) NULL,
    CertEffectiveDate datetime NULL,
    RiskCode varchar(3) NULL,
    Child13Cnt int NULL,
    Child35Cnt int NULL,
    WhiteCnt int NULL,
    BlackCnt int NULL,
    HispanicCnt int NULL,
    AsianCnt int NULL,
    OtherCnt int NULL
);

-- V_RISKFACTOR_AT_CERTIFICATION_INFANT (a view in the product; a table here): Mapping/RiskFactorAtCertInfantListItemMapping.vb
CREATE TABLE V_RISKFACTOR_AT_CERTIFICATION_INFANT (
    AgencyID varchar(3) NULL,
    AgencyName varchar(50) NULL,
    StateCd varchar(2) NULL,
    CertEffectiveDate datetime NULL,
    RiskCode varchar(3) NULL,
    WhiteCnt int NULL,
    BlackCnt int NULL,
    HispanicCnt int NULL,
    AsianCnt int NULL,
    OtherCnt int NULL
);

-- V_RISKFACTOR_AT_CERTIFICATION_WOMAN (a view in the product; a table here): Mapping/RiskFactorAtCertWomanListItemMapping.vb
CREATE TABLE V_RISKFACTOR_AT_CERTIFICATION_WOMAN (
    AgencyID varchar(3) NULL,
    AgencyName varchar(50) NULL,
    StateCd varchar(2) NULL,
    RiskCode varchar(3) NULL,
    PregnantCnt int NULL,
    BreastfedCnt int NULL,
    NBreastfedCnt int NULL,
    WhiteCnt int NULL,
    BlackCnt int NULL,
    HispanicCnt int NULL,
    AsianCnt int NULL,
    OtherCnt int NULL,
    CertEffectiveDate datetime NULL
);

-- V_SO_FOOD_PRESCRIPTIONS (a view in the product; a table here): Mapping/FoodPrescriptionReportListItemMapping.vb
CREATE TABLE V_SO_FOOD_PRESCRIPTIONS (
    AGENCYID varchar(3) NULL,
    AGENCYNAME varchar(50) NULL,
    StateCd varchar(2) NULL,
    STATUS varchar(1) NULL,
    FOODPRESCRIPTIONTYPEID int NULL,
    DESCRIPTION varchar(60) NULL,
    QUANTITY int NULL,
    PRTCPNTCOUNT int NULL,
    ISSUEDCOUNT int NULL,
    PrescriptionDate datetime NULL
);

-- V_STATEWIDE_EDUCATION_SUMMARY (a view in the product; a table here): Mapping/StatewideEducationContactsListItemMapping.vb
CREATE TABLE V_STATEWIDE_EDUCATION_SUMMARY (
    AgencyID varchar(3) NULL,
    AgencyName varchar(50) NULL,
    ServiceSiteId varchar(3) NULL,
    ServiceSiteName varchar(50) NULL,
    Flag varchar(2) NULL,
    WicStatus varchar(1) NULL,
    CertEndDate datetime NULL,
    ParticipantCount int NULL
);

-- V_SUPPLEMENTAL_STATISTICS (a view in the product; a table here): Mapping/SummaryStatisticsSupplementalListItemMapping.vb
CREATE TABLE V_SUPPLEMENTAL_STATISTICS (
    StateWICID varchar(10) NULL,
    AgencyID varchar(3) NULL,
    AgencyName varchar(50) NULL,
    ServiceSiteID varchar(3) NULL,
    ServiceSiteName varchar(50) NULL,
    CertWICStatus varchar(1) NULL,
    WICStatusDescription varchar(30) NULL,
    RiskFactor varchar(3) NULL,
    RiskFactorDescription varchar(60) NULL,
    Age12Months int NULL,
    Age12To18Months int NULL,
    Age18To24Months int NULL,
    Age24To30Months int NULL,
    Age30To36Months int NULL,
    Age36To48Months int NULL,
    Age48To60Months int NULL,
    Age15Years int NULL,
    Age15To18Years int NULL,
    Age18To35Years int NULL,
    Age35Years int NULL,
    REPORTTOTAL int NULL
);

-- V_USDA_DATA (a view in the product; a table here): Mapping/USDAClientListItemMapping.vb
CREATE TABLE V_USDA_DATA (
    STATEWICID varchar(8) NULL,
    DATEOFBIRTH datetime NULL,
    FIRSTNAME varchar(20) NULL,
    GENDER varchar(1) NULL,
    HOUSEHOLDID varchar(8) NULL,
    LASTNAME varchar(25) NULL,
    MIDDLEINITIAL varchar(1) NULL,
    WICSTATUS varchar(1) NULL,
    AGENCYID varchar(3) NULL,
    SERVICESITEID varchar(3) NULL,
    CATEGORICALINELIGIBILITYDATE datetime NULL,
    CERTENDDATE datetime NULL,
    TERMINATED varchar(1) NULL,
    TERMINATEDDATE datetime NULL,
    MEDICAID varchar(1) NULL,
    RACEETHNICITY varchar(3) NULL,
    EDUCATIONLEVEL varchar(1) NULL,
    CertEffectiveDate varchar(10) NULL,
    CERTASSIGNEDPRIORITY varchar(10) NULL,
    MIGRANT varchar(2) NULL,
    HOUSHOLDCOUNT int NULL,
    FEDSTATECD varchar(20) NULL
);

-- V_USDA_FOODPACKAGE (a view in the product; a table here): Mapping/USDAFoodPackageListItemMapping.vb
CREATE TABLE V_USDA_FOODPACKAGE (
    FOODINSTRUMENTTYPE varchar(10) NULL,
    STATEWICID varchar(8) NULL,
    PARTICIPATIONDATE datetime NULL
);

-- ======== 046_WIC

-- AddressCrossRef: WIC/Common/Mapping/AddressCrossRefMapping.vb
CREATE TABLE AddressCrossRef (
    AddressCrossRefID int NOT NULL,
    TableName varchar(8) NULL,
    TableKey varchar(10) NULL,
    AddressID int NULL,
    AddressType varchar(5) NULL,
    Active varchar(1) NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDtTm datetime NULL,
    PRIMARY KEY (AddressCrossRefID)
);

-- AGECATEGORY: WIC/Common/Mapping/AgeCategoryMapping.vb
CREATE TABLE AGECATEGORY (
    AGECATEGORYID varchar(1) NOT NULL,
    WICSTATUS varchar(1) NOT NULL,
    DESCRIPTION varchar(30) NULL,
    AGEMETHOD varchar(1) NULL,
    MINAGE int NULL,
    MAXAGE int NULL,
    SORTVALUE int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    ACTIVE varchar(1) NULL,
    PRIMARY KEY (AGECATEGORYID, WICSTATUS)
);

-- CLASSTYPE: WIC/Common/Mapping/ClassTypeMapping.vb
CREATE TABLE CLASSTYPE (
    CLASSTYPEID int NOT NULL,
    AGENCYID varchar(3) NULL,
    TOPIC varchar(50) NULL,
    SHORTDESCRIPTION varchar(10) NULL,
    CLASSLEVEL varchar(1) NULL,
    NODELETE varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    CLASSREMINDERINTERVAL int NULL,
    PRIMARY KEY (CLASSTYPEID)
);

-- V_GROUPCLASS_ROSTER: WIC/Calendar/Mapping/GroupClassRosterListItemMapping.vb (the roster window's class list): each
-- scheduled group class (CLASSSCHEDULE) with its topic (CLASSTYPE), resource's name (APPOINTMENTRESOURCE) and language's
-- description (dictionary LANGUAGE).
CREATE VIEW V_GROUPCLASS_ROSTER AS
SELECT cs.CLASSSCHEDULEID AS ClassScheduleId, cs.AGENCYID AS AgencyID, cs.SERVICESITEID AS ServiceSiteID,
       cs.CLASSDATE AS ClassDate, cs.CLASSTIME AS ClassTime, ct.TOPIC AS Topic, ar.NAME AS Resource,
       l.DESCRIPTION AS Language, cs.DURATION AS DURATION, cs.SEATAVAILABLE AS SEATAVAILABLE, cs.SEATSFILLED AS SEATSFILLED
FROM CLASSSCHEDULE cs
LEFT JOIN CLASSTYPE ct ON ct.CLASSTYPEID = cs.CLASSTYPEID
LEFT JOIN APPOINTMENTRESOURCE ar ON ar.APPOINTMENTRESOURCEID = cs.APPOINTMENTRESOURCEID
LEFT JOIN REFERENCEDICTIONARY l ON l.CATEGORY = 'LANGUAGE' AND l.EXTERNALID = cs.LANGUAGE;

-- CommunicationSender: who a communication is sent as (022 SystemManager.SaveCommunicationData, CommunicationData)
CREATE TABLE CommunicationSender (
    CommunicationSenderID int NOT NULL,
    SenderName varchar(100) NULL,
    SenderAddress varchar(100) NULL,
    SenderDescription varchar(100) NULL,
    ActiveFrom datetime NULL,
    ActiveTo datetime NULL,
    PRIMARY KEY (CommunicationSenderID)
);

-- CommunicationTemplate: the subject and body of a system's communication (040 frmSelectCommunicationTemplate,
-- 061 frmEditCommunicationTemplate; 022 SystemManager)
CREATE TABLE CommunicationTemplate (
    CommunicationTemplateID int NOT NULL,
    CommunicationSenderID int NULL,
    SystemName varchar(50) NULL,
    ProcessName varchar(50) NULL,
    FunctionName varchar(50) NULL,
    Subject varchar(250) NULL,
    Body text NULL,
    ActiveFrom datetime NULL,
    ActiveTo datetime NULL,
    PRIMARY KEY (CommunicationTemplateID)
);

-- Contact: WIC/Common/Mapping/ContactMapping.vb
CREATE TABLE Contact (
    ContactID int NOT NULL,
    Salutation varchar(5) NULL,
    FirstName varchar(20) NULL,
    MiddleInitial varchar(1) NULL,
    LastName varchar(25) NULL,
    Suffix varchar(5) NULL,
    Telephone varchar(10) NULL,
    Extension varchar(8) NULL,
    CellNumber varchar(10) NULL,
    FaxNumber varchar(10) NULL,
    SSN varchar(9) NULL,
    EmailAddress1 varchar(100) NULL,
    EmailAddress2 varchar(100) NULL,
    WICStores int NULL,
    NonWICStores int NULL,
    DateOfBirth datetime NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDtTm datetime NULL,
    PRIMARY KEY (ContactID)
);

-- ContactCrossRef: WIC/Common/Mapping/ContactCrossRefMapping.vb
CREATE TABLE ContactCrossRef (
    ContactCrossRefID int NOT NULL,
    TableName varchar(8) NULL,
    TableKey int NULL,
    ContactID int NULL,
    ContactType varchar(5) NULL,
    Active varchar(1) NULL,
    PercentageOfType float NULL,
    Title varchar(2) NULL,
    DateAssociated datetime NULL,
    DateDisassociated datetime NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDtTm datetime NULL,
    PRIMARY KEY (ContactCrossRefID)
);

-- EBTNOTIFICATION: WIC/Common/Mapping/EBTNOTIFICATIONMapping.vb
CREATE TABLE EBTNOTIFICATION (
    NOTIFICATIONID int NOT NULL,
    FIRSTNAME varchar(50) NULL,
    LASTNAME varchar(50) NULL,
    EMAIL varchar(100) NULL,
    ProcessType varchar(100) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (NOTIFICATIONID)
);

-- EMAILCONTENT: WIC/Common/Mapping/EmailContentMapping.vb
CREATE TABLE EMAILCONTENT (
    PROCESSNAME varchar(25) NOT NULL,
    SYSTEMNAME varchar(25) NOT NULL,
    PRIORITY varchar(1) NULL,
    SUBJECT varchar(50) NULL,
    MESSAGECONTENT text NULL,
    PRIMARY KEY (PROCESSNAME, SYSTEMNAME)
);

-- EMAILRECIPIENT: WIC/Common/Mapping/EmailRecipientMapping.vb
CREATE TABLE EMAILRECIPIENT (
    PROCESSNAME varchar(25) NOT NULL,
    SYSTEMNAME varchar(25) NOT NULL,
    EMAILADDRESS varchar(100) NOT NULL,
    RECIPIENTNAME varchar(50) NULL,
    RECIPIENTTYPE int NULL,
    PRIMARY KEY (PROCESSNAME, SYSTEMNAME, EMAILADDRESS)
);

-- EVENTLOG: WIC/Common/Mapping/EventLogItemMapping.vb
CREATE TABLE EVENTLOG (
    EVENTLOGID int NOT NULL,
    AGENCYID varchar(3) NULL,
    SERVICESITEID varchar(3) NULL,
    PROCESSCODE varchar(255) NULL,
    LOGTEXT varchar(255) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (EVENTLOGID)
);

-- FOODINSTRUMENTSERIALCONSIGNMENT: WIC/Common/Mapping/FoodInstrumentSerialConsignmentMapping.vb (the serial number ranges
-- consigned to each machine; 041 ProcessBankingFile names the machine of a paid serial number that was never issued)
CREATE TABLE FOODINSTRUMENTSERIALCONSIGNMENT (
    MACHINEID varchar(100) NOT NULL,
    STARTINGID int NOT NULL,
    ProgramCode varchar(1) NOT NULL,
    DeliverySystemType varchar(1) NOT NULL,
    ENDINGID int NULL,
    LASTUSEDID int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (MACHINEID, STARTINGID, ProgramCode, DeliverySystemType)
);

-- HEALTHFACILITY: WIC/Common/Mapping/HealthFacilityMapping.vb
CREATE TABLE HEALTHFACILITY (
    HEALTHFACILITYID int NOT NULL,
    NAME varchar(50) NULL,
    ADDRESS varchar(50) NULL,
    CITY varchar(16) NULL,
    STATECD varchar(2) NULL,
    ZIPCODE varchar(9) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (HEALTHFACILITYID)
);

-- Interview: RALRIVEL/Common/Mapping/InterviewMapping.vb
CREATE TABLE Interview (
    InterviewID int NOT NULL,
    InterviewType varchar(10) NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDtTm datetime NULL,
    PRIMARY KEY (InterviewID)
);

-- InterviewAnswer: RALRIVEL/Common/Mapping/InterviewAnswerMapping.vb
CREATE TABLE InterviewAnswer (
    InterviewID int NOT NULL,
    InterviewQuestionID bigint NOT NULL,
    InterviewAnswerID int NOT NULL,
    NextInterviewQuestionID int NULL,
    InterviewTextID int NULL,
    RequireComment bit NULL,
    Active bit NULL,
    SortValue int NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDtTm datetime NULL,
    NextAction varchar(10) NULL,
    PRIMARY KEY (InterviewID, InterviewQuestionID, InterviewAnswerID)
);

-- InterviewComment: RALRIVEL/Common/Mapping/StringTableRowMapping.vb
CREATE TABLE InterviewComment (
    InterviewCommentID int NOT NULL,
    SHA1Hash varchar(28) NULL,
    Description varchar(255) NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDtTm datetime NULL,
    PRIMARY KEY (InterviewCommentID)
);

-- InterviewName: RALRIVEL/Common/Mapping/StringTableRowMapping.vb
CREATE TABLE InterviewName (
    InterviewNameID int NOT NULL,
    SHA1Hash varchar(28) NULL,
    Description varchar(255) NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDtTm datetime NULL,
    PRIMARY KEY (InterviewNameID)
);

-- InterviewQuestion: RALRIVEL/Common/Mapping/InterviewQuestionMapping.vb
CREATE TABLE InterviewQuestion (
    InterviewID int NOT NULL,
    InterviewQuestionID bigint NOT NULL,
    QuestionType varchar(10) NULL,
    AnswerType varchar(10) NULL,
    InterviewTextID int NULL,
    InterviewNameID int NULL,
    RequireAnswer bit NULL,
    EffectiveDate datetime NULL,
    EndDate datetime NULL,
    SortValue int NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDtTm datetime NULL,
    PRIMARY KEY (InterviewID, InterviewQuestionID)
);

-- InterviewShortAnswer: RALRIVEL/Common/Mapping/StringTableRowMapping.vb
CREATE TABLE InterviewShortAnswer (
    InterviewShortAnswerID int NOT NULL,
    SHA1Hash varchar(28) NULL,
    Description varchar(255) NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDtTm datetime NULL,
    PRIMARY KEY (InterviewShortAnswerID)
);

-- InterviewText: RALRIVEL/Common/Mapping/StringTableRowMapping.vb
CREATE TABLE InterviewText (
    InterviewTextID int NOT NULL,
    SHA1Hash varchar(28) NULL,
    Description varchar(255) NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDtTm datetime NULL,
    PRIMARY KEY (InterviewTextID)
);

-- MONITORRESOURCE: WIC/Common/Mapping/MonitorResourceMapping.vb
CREATE TABLE MONITORRESOURCE (
    MONITORRESOURCEID int NOT NULL,
    USERID varchar(6) NULL,
    NAME varchar(101) NULL,
    RESOURCETYPE varchar(50) NULL,
    ISACTIVE varchar(1) NULL,
    NODELETE varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (MONITORRESOURCEID)
);

-- OnlineProfile: the vendors' web access accounts (059 dsOnlineProfile; VendorManager.GetOnlineProfiles and
-- SaveOnlineProfiles, 064 FrmOnlineProfile, Manage Web Access).
CREATE TABLE OnlineProfile (
    ONLINEPROFILEID int NOT NULL,
    USERNAME varchar(50) NULL,
    PASSWORD varchar(100) NULL,
    VENDORID varchar(6) NULL,
    OLDVENDORID varchar(6) NULL,
    VENDORNAME varchar(50) NULL,
    FIRSTNAME varchar(50) NULL,
    LASTNAME varchar(50) NULL,
    TELEPHONE varchar(10) NULL,
    EMAIL varchar(100) NULL,
    ACTIVE varchar(1) NULL,
    LOCKED varchar(1) NULL,
    EXPIRATIONDATE datetime NULL,
    SECURITYQUESTIONID1 varchar(10) NULL,
    SECURITYANSWER1 varchar(100) NULL,
    SECURITYQUESTIONID2 varchar(10) NULL,
    SECURITYANSWER2 varchar(100) NULL,
    SECURITYQUESTIONID3 varchar(10) NULL,
    SECURITYANSWER3 varchar(100) NULL,
    LASTLOGINATTEMPT datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (ONLINEPROFILEID)
);

-- OnDemandBankPaidFileProcess: WIC/Common/Mapping/OnDemandBankPaidFileProcessMapping.vb
CREATE TABLE OnDemandBankPaidFileProcess (
    OnDemandBankPaidFileProcessID int NULL,
    AccessDateTime datetime NULL,
    AccessUserID varchar(50) NULL,
    CreateUserId varchar(50) NULL,
    CreateDttm datetime NULL,
    ModifyUserId varchar(50) NULL,
    ModifyDttm datetime NULL
);

-- RACEETHNICITY: WIC/Common/Mapping/RaceEthnicityListItemMapping.vb
CREATE TABLE RACEETHNICITY (
    WICRACEETHNICITYCD varchar(3) NOT NULL,
    ETHNICITYCD varchar(1) NULL,
    RACE1CD varchar(1) NULL,
    RACE2CD varchar(1) NULL,
    RACE3CD varchar(1) NULL,
    RACE4CD varchar(1) NULL,
    RACE5CD varchar(1) NULL,
    RACEDESCRIPTION varchar(150) NULL,
    ETHNICITYDESCRIPTION varchar(150) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (WICRACEETHNICITYCD)
);

-- SecuritySettings: WIC/Common/Mapping/SecuritySettingsMapping.vb
CREATE TABLE SecuritySettings (
    SecuritySettingsID int NOT NULL,
    PwdMinimumLength int NULL,
    PwdExpiresAfterDays int NULL,
    PwdCannotReuseLast int NULL,
    PwdFormatUpper varchar(1) NULL,
    PwdFormatLower varchar(1) NULL,
    PwdFormatNumeric varchar(1) NULL,
    PwdFormatSpecialCharacters varchar(1) NULL,
    PwdDictionaryCheck varchar(1) NULL,
    PwdDefaultType varchar(1) NULL,
    PwdResetValue varchar(16) NULL,
    LockoutAfterAttempts int NULL,
    LockoutMinutes int NULL,
    UserSessionTimeoutMinutes int NULL,
    CreateUserId varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserId varchar(20) NULL,
    ModifyDtTm datetime NULL,
    PRIMARY KEY (SecuritySettingsID)
);

-- SpiritInfo: WIC/Common/Mapping/SpiritInfoMapping.vb
CREATE TABLE SpiritInfo (
    Name varchar(30) NOT NULL,
    Value varchar(50) NULL,
    Description varchar(100) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (Name)
);

-- USERPROFILE: WIC/Common/Mapping/UserProfileMapping.vb, 056_WIC/src/RALRIVEL/Security/Mapping/UserMapping.vb, 056_WIC/src/RALRIVEL/Security/Mapping/UserProfileMapping.vb
CREATE TABLE USERPROFILE (
    USERID varchar(20) NOT NULL,
    PASSWORD varchar(50) NULL,
    LASTNAME varchar(50) NULL,
    FIRSTNAME varchar(50) NULL,
    MIDDLEINITIAL varchar(1) NULL,
    INACTIVEDATE datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    Active varchar(1) NULL,
    PARTLISTVIEWDEFAULT varchar(1) NULL,
    PASSWORDSETDATE datetime NULL,
    PwdChangeNextLogin varchar(1) NULL,
    PwdExpires varchar(1) NULL,
    PwdDefaultVariable varchar(4) NULL,
    LockedOut varchar(1) NULL,
    SetLockedOutDtTm varchar(1) NULL,
    LockedOutDtTm datetime NULL,
    PRIMARY KEY (USERID)
);

-- V_EVENT_LOG_ITEMS: WIC/Common/Mapping/EventLogMapping.vb (007 frmEventLogList): a view of the process event logs
-- (EVENTLOG, where 061 frmViewLog saves each log it shows), the process named by its code.
CREATE VIEW V_EVENT_LOG_ITEMS AS
SELECT EVENTLOGID, AGENCYID, SERVICESITEID, PROCESSCODE, PROCESSCODE AS PROCESSDESCRIPTION, LOGTEXT, CREATEUSERID, CREATEDTTM,
       MODIFYUSERID, MODIFYDTTM
FROM EVENTLOG;

-- WICSTATUS: WIC/Common/Mapping/WicStatusMapping.vb
CREATE TABLE WICSTATUS (
    WICSTATUS varchar(1) NOT NULL,
    Description varchar(20) NULL,
    PRIMARY KEY (WICSTATUS)
);

-- ======== 047_RalrivelDataSynchronizationMIMET

-- DataSyncHistory: 047 DataSynchronizationMIMETOManager.GetAllDSHistory (007 frmDataSyncHistory): an agency's clinics'
-- check-outs and check-ins, with the columns the window shows.
CREATE TABLE DataSyncHistory (
    AGENCYID varchar(3) NULL,
    SERVICESITEID varchar(3) NULL,
    EVENTTYPEID varchar(20) NULL,
    CHECKINDTTM datetime NULL,
    CHECKOUTDTTM datetime NULL,
    USERID varchar(20) NULL,
    MACHINEID varchar(50) NULL,
    DATABASEVERSION varchar(20) NULL,
    SOFTWAREVERSION varchar(20) NULL,
    WEBSERVICEURL varchar(255) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL
);

-- Checkout: Mapping/CheckoutMapping.vb
CREATE TABLE Checkout (
    ID int NOT NULL,
    MachineName varchar(50) NULL,
    CheckOutStart datetime NULL,
    CheckOutFinish datetime NULL,
    CheckOutByAppUserID varchar(50) NULL,
    CheckInStart datetime NULL,
    CheckInFinish datetime NULL,
    CheckInByAppUserID varchar(50) NULL,
    CreatedDate datetime NULL,
    CreatedByAppUserID varchar(50) NULL,
    ModifyDtTm datetime NULL,
    LastModifiedByAppUserID varchar(50) NULL,
    PRIMARY KEY (ID)
);

-- MIMETOOverallMetricMapping: Mapping/MIMETOOverallMetricMapping.vb
CREATE TABLE MIMETOOverallMetricMapping (
    MachineName varchar(50) NULL,
    TypeOfSynchronization varchar(50) NULL,
    StartDateTime datetime NULL,
    UserID varchar(50) NULL,
    EndDateTime datetime NULL,
    ID int NOT NULL,
    DataSyncType varchar(1) NULL,
    CreatedDate datetime NULL,
    RecordVolume int NULL,
    RecordConflicts int NULL,
    MACAddress varchar(50) NULL,
    Duration datetime NULL,
    PRIMARY KEY (ID)
);

-- MIMETO_ClinicDownloadSettings: Mapping/MIMETO_ClinicDownloadSettingsMapping.vb
CREATE TABLE MIMETO_ClinicDownloadSettings (
    ClinicDownloadSettingsID int IDENTITY(1,1) NOT NULL,
    MimetoClinicID varchar(25) NULL,
    DownloadSettingsID int NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDtTm datetime NULL,
    PRIMARY KEY (ClinicDownloadSettingsID)
);

-- MIMETO_DownloadSettings: Mapping/MIMETO_DownloadSettingsMapping.vb (its key an Identity field)
CREATE TABLE MIMETO_DownloadSettings (
    DownloadSettingsID int IDENTITY(1,1) NOT NULL,
    Description varchar(100) NULL,
    CertHistNum int NULL,
    BenefitHistNum int NULL,
    DownloadAlertData varchar(1) NULL,
    DownloadHouseholdHistoryData varchar(1) NULL,
    DownloadTransferHistoryData varchar(1) NULL,
    DownloadImagesSelectedClinic int NULL,
    DownloadImagesSkeletonClinic int NULL,
    Active varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (DownloadSettingsID)
);

-- MIMETO_Clinics: the clinics that may work on a local (MIMETO) server, one a service site, keyed by a GUID
-- (DataSynchronizationMIMETOManager.MIMETO_Clinics*; 022 SystemManager.SaveServiceSite adds a new clinic's row).
CREATE TABLE MIMETO_Clinics (
    MimetoClinicId uniqueidentifier NOT NULL,
    AgencyID varchar(3) NULL,
    ServiceSiteID varchar(3) NULL,
    IsOnline bit NULL,
    IsActive bit NULL,
    AllowForceCheckOut bit NOT NULL DEFAULT 0,
    DefaultToLocked bit NOT NULL DEFAULT 0,
    IsDownloadable bit NULL,
    CreateUserID varchar(40) NULL,
    CreateDtTm datetime NULL,
    ModifyUserID varchar(40) NULL,
    ModifyDtTm datetime NULL,
    PRIMARY KEY (MimetoClinicId)
);

-- MIMETO_SkeletonsForSelectedClinic: the other clinics (skeletons) whose data a downloadable clinic's server takes along.
CREATE TABLE MIMETO_SkeletonsForSelectedClinic (
    SkeletonsForSelectedClinicID int IDENTITY(1,1) NOT NULL,
    SelectedClinicID uniqueidentifier NULL,
    SkeletonClinicID uniqueidentifier NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDtTm datetime NULL
);

-- MIMETO_MachineRegistration: the network cards (MAC addresses) a remote machine registered with, each approved or not
-- (dsMIMETO_MachineRegistration; 065 frmRemoteMachineMIMETO).
CREATE TABLE MIMETO_MachineRegistration (
    ClientComputerName varchar(100) NOT NULL,
    MACAddress varchar(100) NOT NULL,
    Approved varchar(1) NULL,
    CreateDtTm datetime NULL,
    CreateUserID varchar(20) NULL,
    ModifyDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    PRIMARY KEY (ClientComputerName, MACAddress)
);

-- CheckoutClinic, SynchronizationStatistics, SynchronizationConflicts, SynchronizationUniqueConstraintConflicts: what
-- a remote machine's check-out (DataSyncType O) or check-in (I) of a Checkout synchronized: the clinics it took, the
-- changes by table and the conflicts (the tables of dsReportMIMETO002; the overall metrics add them up).
CREATE TABLE CheckoutClinic (
    ID int IDENTITY(1,1) NOT NULL,
    CheckOutID int NOT NULL,
    ClinicID uniqueidentifier NOT NULL
);

CREATE TABLE SynchronizationStatistics (
    ID int IDENTITY(1,1) NOT NULL,
    CheckOutID int NOT NULL,
    TableName varchar(128) NULL,
    TotalChanges int NULL,
    ChangesApplied int NULL,
    ChangesFailed int NULL,
    Deletes int NULL,
    Inserts int NULL,
    Updates int NULL,
    RejectedChanges int NULL,
    DataSyncType varchar(1) NULL,
    CreatedDate datetime NULL,
    CreatedByAppUserID varchar(50) NULL,
    ModifyDtTm datetime NULL,
    LastModifiedByAppUserID varchar(50) NULL
);

CREATE TABLE SynchronizationConflicts (
    ID int IDENTITY(1,1) NOT NULL,
    CheckoutID int NOT NULL,
    TableName varchar(128) NULL,
    ColumnName varchar(128) NULL,
    TableID varchar(50) NULL,
    ServerValue varchar(500) NULL,
    Clientvalue varchar(500) NULL,
    UsedServerValue bit NULL,
    ServerConflictType varchar(50) NULL,
    ClientConflictType varchar(50) NULL,
    ResolvedValue varchar(500) NULL,
    DataSyncType varchar(1) NULL,
    CreatedDate datetime NULL,
    CreatedByAppUserID varchar(50) NULL,
    ModifyDtTm datetime NULL,
    LastModifiedByAppUserID varchar(50) NULL
);

CREATE TABLE SynchronizationUniqueConstraintConflicts (
    ID int IDENTITY(1,1) NOT NULL,
    CheckoutID int NOT NULL,
    TableName varchar(128) NULL,
    ColumnName varchar(128) NULL,
    InUniqueConstraint varchar(1) NULL,
    ServerValue varchar(500) NULL,
    ClientValue varchar(500) NULL,
    UsedServerValue varchar(1) NULL,
    ParentTable varchar(128) NULL,
    ConflictGroup int NULL,
    ResolvedValue varchar(500) NULL,
    DataSyncType varchar(1) NULL,
    CreatedDate datetime NULL,
    CreatedByAppUserID varchar(50) NULL,
    ModifyDtTm datetime NULL,
    LastModifiedByAppUserID varchar(50) NULL
);

-- V_MIMETO_SYNCMETRICS: each synchronization of a checkout, its check-out (DataSyncType O) and its check-in (I), with
-- the records it moved and its conflicts (the overall metrics and the checkout history of 047's reports).
CREATE VIEW V_MIMETO_SYNCMETRICS AS
SELECT c.ID, c.MachineName, 'Check Out' AS TypeOfSynchronization, c.CheckOutStart AS StartDateTime,
       c.CheckOutByAppUserID AS UserID, c.CheckOutFinish AS EndDateTime, 'O' AS DataSyncType, c.CreatedDate,
       (SELECT ISNULL(SUM(s.TotalChanges), 0) FROM SynchronizationStatistics s WHERE s.CheckOutID = c.ID AND s.DataSyncType = 'O') AS RecordVolume,
       (SELECT COUNT(*) FROM SynchronizationConflicts x WHERE x.CheckoutID = c.ID AND x.DataSyncType = 'O')
       + (SELECT COUNT(*) FROM SynchronizationUniqueConstraintConflicts u WHERE u.CheckoutID = c.ID AND u.DataSyncType = 'O') AS RecordConflicts,
       (SELECT MIN(r.MACAddress) FROM MIMETO_MachineRegistration r WHERE r.ClientComputerName = c.MachineName) AS MACAddress
FROM Checkout c WHERE c.CheckOutStart IS NOT NULL
UNION ALL
SELECT c.ID, c.MachineName, 'Check In', c.CheckInStart, c.CheckInByAppUserID, c.CheckInFinish, 'I', c.CreatedDate,
       (SELECT ISNULL(SUM(s.TotalChanges), 0) FROM SynchronizationStatistics s WHERE s.CheckOutID = c.ID AND s.DataSyncType = 'I'),
       (SELECT COUNT(*) FROM SynchronizationConflicts x WHERE x.CheckoutID = c.ID AND x.DataSyncType = 'I')
       + (SELECT COUNT(*) FROM SynchronizationUniqueConstraintConflicts u WHERE u.CheckoutID = c.ID AND u.DataSyncType = 'I'),
       (SELECT MIN(r.MACAddress) FROM MIMETO_MachineRegistration r WHERE r.ClientComputerName = c.MachineName)
FROM Checkout c WHERE c.CheckInStart IS NOT NULL;

-- ======== 048_WICDirectDistribution

-- DIRECTDISTRIBUTIONTRANS: Mapping/DirectDistributionTransMapping.vb
CREATE TABLE DIRECTDISTRIBUTIONTRANS (
    DIRECTDISTRIBUTIONTRANSID int NOT NULL,
    TRANSDT datetime NULL,
    STATEWICID varchar(8) NULL,
    PROGRAMCODE varchar(1) NULL,
    DELIVERYSYSTEMTYPE varchar(1) NULL,
    SERIALNO varchar(8) NULL,
    FOODINSTRUMENTID int NULL,
    PEERGROUP int NULL,
    VENDORID varchar(255) NULL,
    STAMPNUMBER varchar(1) NULL,
    STATUS varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (DIRECTDISTRIBUTIONTRANSID)
);

-- DirectDistributionConfiguration: SystemConfiguration.vb (SaveSystemConfigurationItems), dsSystemConfiguration
CREATE TABLE DirectDistributionConfiguration (
    LocationID int NOT NULL,
    AppID varchar(50) NULL,
    AppName varchar(50) NULL,
    ComputerName varchar(50) NULL,
    QuickBooksDataName varchar(100) NULL,
    QuickBooksVersion varchar(20) NULL,
    ScaleConnected varchar(1) NULL,
    ScaleCommPort varchar(10) NULL,
    ScaleSettings varchar(50) NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDtTm datetime NULL,
    ModifyFlag varchar(1) NULL,
    PRIMARY KEY (LocationID)
);

-- DIRECTDISTRIBUTIONTRANSITEM: Mapping/DirectDistributionTransItemMapping.vb
CREATE TABLE DIRECTDISTRIBUTIONTRANSITEM (
    DIRECTDISTRIBUTIONTRANSID int NOT NULL,
    LINEITEMSEQ int NOT NULL,
    FOODINSTRUMENTID int NULL,
    DISTRIBUTIONITEMID int NULL,
    INVENTORYID int NULL,
    INVENTORYQTY int NULL,
    SHELFPRICE decimal(18,2) NULL,
    TOTALWICEQUIVALENTUNITSRDMD decimal(18,2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (DIRECTDISTRIBUTIONTRANSID, LINEITEMSEQ)
);

-- FOODINSTRUMENTITEMREDEEMED: Mapping/FoodInstrumentItemRedeemedMapping.vb; the EBT processor's redemption file rows
-- (052 QUALATIARedeemedBenefitsImport) with their transaction, vendor, category, business day and file name, their
-- amounts in dollars and cents
CREATE TABLE FOODINSTRUMENTITEMREDEEMED (
    REDEEMEDITEMID int NOT NULL,
    FOODINSTRUMENTID int NULL,
    DISTRIBUTIONITEMID int NULL,
    REDEEMEDQUANTITY decimal(18,2) NULL,
    UPCCD varchar(20) NULL,
    UPCPACKAGESIZEUNITS decimal(18,2) NULL,
    CARDNUMBER varchar(16) NULL,
    PURCHASEDATE datetime NULL,
    PAIDAMOUNT decimal(18,2) NULL,
    CLAIMAMOUNT decimal(18,2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    INVENTORYLOCATIONID int NULL,
    TRANSACTIONTYPE varchar(2) NULL,
    TRANSACTIONCODE varchar(10) NULL,
    VENDORID varchar(7) NULL,
    FOODCATEGORYCD varchar(2) NULL,
    FOODSUBCATEGORYCD varchar(3) NULL,
    BusinessDay datetime NULL,
    FILENAME varchar(100) NULL,
    PRIMARY KEY (REDEEMEDITEMID)
);

-- FOODINSTRUMENTITEMREDEEMED_AGGREGATED: 038 ExcelFNS798 (the FNS-798 outlays sum its paid amounts by food instrument, purchase date and, at an EBT state, business day)
CREATE TABLE FOODINSTRUMENTITEMREDEEMED_AGGREGATED (
    FOODINSTRUMENTITEMREDEEMED_AGGREGATEDID int NOT NULL,
    FOODINSTRUMENTID int NULL,
    PURCHASEDATE datetime NULL,
    BUSINESSDAY datetime NULL,
    PAIDAMOUNT decimal(18,2) NULL,
    PRIMARY KEY (FOODINSTRUMENTITEMREDEEMED_AGGREGATEDID)
);

-- RedeemedHeldReciept: Mapping/RedeemedHeldRecieptMapping.vb
CREATE TABLE RedeemedHeldReciept (
    RedeemedHeldRecieptId int NOT NULL,
    HouseholdID varchar(8) NULL,
    STATEWICID varchar(8) NULL,
    BenefitNumber varchar(8) NULL,
    UPCCD varchar(20) NULL,
    DISTRIBUTIONITEMID int NULL,
    ITEMPRICE int NULL,
    ITEMWeight int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (RedeemedHeldRecieptId)
);

-- V_DIRECTDIST_BRAND_FOOD_ITEMS (a view in the product; a table here): DistributeFoodMapping.vb
CREATE TABLE V_DIRECTDIST_BRAND_FOOD_ITEMS (
    BRANDFOODITEM varchar(8) NULL,
    BASEFOODCATEGORYID varchar(1) NULL,
    UNITS int NULL,
    UNITPRICE decimal(18,2) NULL,
    TOTALPRICE decimal(18,2) NULL,
    INVENTORYID int NULL,
    INVENTORYLOCATIONID int NULL
);

-- V_DIRECTDIST_GROCERY_LIST: a view over FOODINSTRUMENT, FOODINSTRUMENTSET, MEMBER and HOUSEHOLD, after HOUSEHOLD below.

-- V_DIRECTDIST_GROCERY_LIST_DETAIL (a view in the product; a table here): GroceryListDetailMapping.vb
CREATE TABLE V_DIRECTDIST_GROCERY_LIST_DETAIL (
    GROCERYSUMMARYDETAIL varchar(75) NULL,
    DISTRIBUTIONITEMDETAIL varchar(130) NULL,
    BRANDFOODITEMDETAIL varchar(90) NULL,
    DISTRIBUTIONITEMID int NULL
);

-- V_DIRECTDIST_GROCERY_LIST_RECEIPT (a view in the product; a table here): GroceryListReceiptMapping.vb
CREATE TABLE V_DIRECTDIST_GROCERY_LIST_RECEIPT (
    PARTICIPANTINFO varchar(1000) NULL,
    GROCERYSUMMARYDETAIL varchar(1000) NULL,
    DISTRIBUTIONITEMDETAIL varchar(1000) NULL,
    BRANDFOODITEMDETAIL varchar(1000) NULL,
    TOTALLINE varchar(1000) NULL
);

-- V_DIRECTDIST_REDEEM_GROCERY_LIST (a view in the product; a table here): RedeemGroceryListMapping.vb
CREATE TABLE V_DIRECTDIST_REDEEM_GROCERY_LIST (
    STATEWICID varchar(8) NULL,
    SERIALNO varchar(8) NULL,
    PARTICIPANTNAME varchar(46) NULL,
    FIRSTUSEDATE datetime NULL,
    LASTUSEDATE datetime NULL,
    DISTRIBUTIONITEMDESC varchar(65) NULL,
    ITEMQUANTITY int NULL,
    DISTRIBUTEDQTY int NULL,
    AVAILABLEQTY int NULL,
    TODAYREDEMPTION decimal(18,2) NULL,
    PREVIOUSREDEMPTION decimal(18,2) NULL,
    BASEFOODCATEGORYID varchar(1) NULL,
    DISTRIBUTIONITEMID int NULL,
    ENABLEPRINTRECEIPT int NULL,
    FOODINSTRUMENTID int NULL,
    PROGRAMCODE varchar(1) NULL,
    DELIVERYSYSTEMTYPE varchar(1) NULL,
    VENDORID varchar(6) NULL,
    PEERGROUPCODE decimal(18,2) NULL,
    STAMPNUMBER varchar(7) NULL
);

-- V_DIRECTDIST_VIEW_DIST_HISTORY (a view in the product; a table here): DistributionHistoryMapping.vb
CREATE TABLE V_DIRECTDIST_VIEW_DIST_HISTORY (
    BRANDFOODITEM varchar(8) NULL,
    DISTRIBUTIONDATE datetime NULL,
    UNITS int NULL,
    UNITPRICE decimal(18,2) NULL,
    TOTALPRICE decimal(18,2) NULL
);

-- DirectDistributionInventory: Inventory.vb (Save, LoadCVBKeys), the CVB inventory's receipts and adjustments by batch
CREATE TABLE DirectDistributionInventory (
    KeyIndex int NOT NULL,
    LocationID int NULL,
    BatchID int NULL,
    TransactionTypeID varchar(2) NULL,
    TransactionDate datetime NULL,
    Quantity decimal(18,2) NULL,
    UpcCD varchar(20) NULL,
    Price decimal(18,2) NULL,
    PricePerQuantity decimal(18,4) NULL,
    IsEmpty varchar(1) NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDtTm datetime NULL,
    PRIMARY KEY (KeyIndex)
);

-- DirectDistributionTransactionType: the CVB inventory's transaction types (dsInventory.TransactionTypes, Inventory.vb's codes)
CREATE TABLE DirectDistributionTransactionType (
    TransactionTypeID varchar(2) NOT NULL,
    TransactionType varchar(30) NULL,
    SortOrder int NULL,
    Active varchar(1) NULL,
    PRIMARY KEY (TransactionTypeID)
);

-- TEMPFOODINSTRUMENTITEMREDEEMEDCONSIGNMENT: RedeemedFoodItems.SaveRedeemedItems locks it while it takes redeemed item ids
CREATE TABLE TEMPFOODINSTRUMENTITEMREDEEMEDCONSIGNMENT (
    MachineId varchar(100) NOT NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (MachineId)
);

-- ======== 049_WICFinancialManagement

-- ACCOUNTINGPERIOD: Mapping/AccountingPeriodMapping.vb
CREATE TABLE ACCOUNTINGPERIOD (
    ACCTGYR int NOT NULL,
    ACCTGPERIOD int NOT NULL,
    ACCTGPERIODSTATUSCD varchar(1) NULL,
    ACCTGPERIODDESC varchar(50) NULL,
    STARTDT datetime NULL,
    ENDDT datetime NULL,
    MODIFYDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    CREATEUSERID varchar(20) NULL,
    PRIMARY KEY (ACCTGYR, ACCTGPERIOD)
);

-- FINANCIALACCOUNT: Mapping/FinancialAccountMapping.vb
CREATE TABLE FINANCIALACCOUNT (
    FINACCTCD int NOT NULL,
    FINACCTNAME varchar(50) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FINACCTCD)
);

-- FINANCIALACCOUNTSUMMARY: Mapping/FinancialAccountSummaryMapping.vb
CREATE TABLE FINANCIALACCOUNTSUMMARY (
    FUNDID int NOT NULL,
    FINACCTCD int NOT NULL,
    NATURALACCTCD int NOT NULL,
    ACCTGYR int NOT NULL,
    ACCTGPERIOD int NOT NULL,
    VALUETYPECD varchar(1) NOT NULL,
    SUMMARYAMT decimal(18,2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FUNDID, FINACCTCD, NATURALACCTCD, ACCTGYR, ACCTGPERIOD, VALUETYPECD)
);

-- FUND: Mapping/FundMapping.vb
CREATE TABLE FUND (
    FUNDID int NOT NULL,
    FUNDNAME varchar(120) NULL,
    FUNDPROGRAMCD varchar(2) NULL,
    FUNDCLASSCD varchar(1) NULL,
    FUNDSUBCLASSCD varchar(2) NULL,
    FUNDTYPECD varchar(1) NULL,
    FISCALYRTYPECD varchar(1) NULL,
    FUNDSTATUSCD varchar(1) NULL,
    BEGINFISCALPERIOD int NULL,
    ADDRESS1 varchar(50) NULL,
    ADDRESS2 varchar(50) NULL,
    CITY varchar(30) NULL,
    STATECD varchar(2) NULL,
    ZIPCODE varchar(9) NULL,
    CONTACTSALUTATION varchar(5) NULL,
    CONTACTFIRSTNAME varchar(20) NULL,
    CONTACTLASTNAME varchar(25) NULL,
    TELEPHONE varchar(20) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FUNDID)
);

-- FUNDFINANCIALACCT: Mapping/FundFinancialAccountMapping.vb
CREATE TABLE FUNDFINANCIALACCT (
    FUNDID int NOT NULL,
    FINACCTCD int NOT NULL,
    PRIMARY KEY (FUNDID, FINACCTCD)
);

-- CASELOADCOUNT: 041 CaseloadFICount (its INSERT names no columns: this is their order), CaseLoadFullyBreastFed;
-- 038 ExcelFNS798 (the FNS-798 participation counts)
CREATE TABLE CASELOADCOUNT (
    PARTICIPATIONCYM int NOT NULL,
    STATEWICID varchar(8) NOT NULL,
    PROGRAMCODE varchar(1) NOT NULL,
    AGENCYID varchar(3) NULL,
    SERVICESITEID varchar(3) NULL,
    WICSTATUS varchar(1) NULL,
    PRIORITY varchar(2) NULL,
    SUBPRIORITY varchar(2) NULL,
    COUNTFIISSUED int NULL,
    COUNTFIISSUEDREBATE int NULL,
    COUNTFIPRESENTED int NULL,
    COUNTFIREDEEMED int NULL,
    COUNTFIREDEEMEDREBATE int NULL,
    COUNTFIVOIDED int NULL,
    COUNTFIUNREDEEMEDNOTVOIDED int NULL,
    SUMFIREDEEMED decimal(18,2) NULL,
    SUMFIREDEEMEDREBATE decimal(18,2) NULL,
    RPTEDTHISMONTH varchar(1) NULL,
    RDMDTHISMONTH varchar(1) NULL,
    COUNTFIREJECTED int NULL,
    PROCESSNBR int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    AMOUNTBREASTFED varchar(1) NULL,
    PRIMARY KEY (PARTICIPATIONCYM, STATEWICID, PROGRAMCODE)
);

-- CASELOADCOUNTENROLLMENT: 041 CaseloadEnrollment; 038 ExcelFNS798 (the FNS-798 migrant count)
CREATE TABLE CASELOADCOUNTENROLLMENT (
    PARTICIPATIONCYM int NOT NULL,
    STATEWICID varchar(8) NOT NULL,
    PROGRAMCODE varchar(1) NOT NULL,
    AGENCYID varchar(3) NULL,
    SERVICESITEID varchar(3) NULL,
    WICSTATUS varchar(1) NULL,
    PRIORITY varchar(2) NULL,
    SUBPRIORITY varchar(2) NULL,
    CURRENTLYBREASTFEEDING varchar(1) NULL,
    COUNTYCD varchar(3) NULL,
    LEGALMUNICIPALITY varchar(50) NULL,
    RACEETHNICITY varchar(10) NULL,
    MIGRANT varchar(1) NULL,
    ORIGENROLLMENTDATE datetime NULL,
    CURRENTEFFECTIVEDATE datetime NULL,
    CURRENTENDDATE datetime NULL,
    TERMINATIONDATE datetime NULL,
    REINSTATEMENTDATE datetime NULL,
    CATEGORICALLYINELIGIBLEDATE datetime NULL,
    PREVIOUSENDDATECYM int NULL,
    ENROLLEDTHISMONTH varchar(1) NULL,
    WAITLISTSTATUS varchar(1) NULL,
    PROCESSNBR int NULL,
    FULLYBREASTFED varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    AMOUNTBREASTFED varchar(1) NULL,
    PRIMARY KEY (PARTICIPATIONCYM, STATEWICID, PROGRAMCODE)
);

-- PARTICIPANTFORMULA: 041 ParticipantFormula (the month end's formula issued by instrument); 044 the Summary Statistics
-- Supplemental report's formula section and CaseLoadManager's formula counts
CREATE TABLE PARTICIPANTFORMULA (
    PARTICIPATIONCYM int NOT NULL,
    STATEWICID varchar(8) NOT NULL,
    PROGRAMCODE varchar(1) NULL,
    DELIVERYSYSTEMTYPE varchar(1) NULL,
    SERIALNO varchar(8) NULL,
    FOODINSTRUMENTID int NOT NULL,
    AGENCYID varchar(3) NULL,
    SERVICESITEID varchar(3) NULL,
    WICSTATUS varchar(1) NULL,
    ISSUEDDATE datetime NULL,
    PAIDDATE datetime NULL,
    VOIDEDDATE datetime NULL,
    REPORTEDSTOLENDATE datetime NULL,
    REPORTEDLOSTDATE datetime NULL,
    DISTRIBUTIONITEMID int NULL,
    FOODPRESCRIPTIONITEM int NOT NULL,
    ITEMQUANTITY int NULL,
    FORMULATYPE varchar(1) NULL,
    FORMULATIONBASE varchar(1) NULL,
    FORMULATIONFORMAT varchar(1) NULL,
    ISSUEDFORMULATIONUNITS decimal(18,2) NULL,
    PROCESSNBR int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL
);

-- V_FORMULA_COMPLIANCE_ITEMS (after the table it reads): Mapping/FormulaComplianceListItemMapping.vb (044 CaseLoadManager
-- GetFormulaComplianceReportItems: P8 state Formula Compliance, by participation month CCYYMM). In the product a view:
-- the participants issued formula (PARTICIPANTFORMULA, which the month end writes; voided instruments left out) by WIC
-- status, agency, clinic and month, each counted once a kind: contract (FORMULATYPE C), non-contract (N) or special (S),
-- milk (FORMULATIONBASE M) or soy (S) based, concentrate (FORMULATIONFORMAT C), powder (P) or ready to feed (R).
CREATE VIEW V_FORMULA_COMPLIANCE_ITEMS AS
SELECT pf.WICSTATUS AS WICStatus, pf.AGENCYID AS AgencyId, a.NAME AS AgencyName, pf.SERVICESITEID AS ServiceSiteId,
       s.SERVICESITENAME AS ServiceSiteName, CAST(pf.PARTICIPATIONCYM AS int) AS PARTICIPATIONCYM,
       COUNT(DISTINCT CASE WHEN pf.FORMULATYPE = 'C' AND pf.FORMULATIONBASE = 'M' AND pf.FORMULATIONFORMAT = 'C' THEN pf.STATEWICID END) AS CountContMilkCon,
       COUNT(DISTINCT CASE WHEN pf.FORMULATYPE = 'C' AND pf.FORMULATIONBASE = 'M' AND pf.FORMULATIONFORMAT = 'P' THEN pf.STATEWICID END) AS CountContMilkPow,
       COUNT(DISTINCT CASE WHEN pf.FORMULATYPE = 'C' AND pf.FORMULATIONBASE = 'M' AND pf.FORMULATIONFORMAT = 'R' THEN pf.STATEWICID END) AS CountContReadyMilk,
       COUNT(DISTINCT CASE WHEN pf.FORMULATYPE = 'C' AND pf.FORMULATIONBASE = 'S' AND pf.FORMULATIONFORMAT = 'C' THEN pf.STATEWICID END) AS CountContSoyCon,
       COUNT(DISTINCT CASE WHEN pf.FORMULATYPE = 'C' AND pf.FORMULATIONBASE = 'S' AND pf.FORMULATIONFORMAT = 'P' THEN pf.STATEWICID END) AS CountContSoyPow,
       COUNT(DISTINCT CASE WHEN pf.FORMULATYPE = 'C' AND pf.FORMULATIONBASE = 'S' AND pf.FORMULATIONFORMAT = 'R' THEN pf.STATEWICID END) AS CountContReadySoy,
       COUNT(DISTINCT CASE WHEN pf.FORMULATYPE = 'N' AND pf.FORMULATIONBASE = 'M' AND pf.FORMULATIONFORMAT = 'C' THEN pf.STATEWICID END) AS CountNContMilkCon,
       COUNT(DISTINCT CASE WHEN pf.FORMULATYPE = 'N' AND pf.FORMULATIONBASE = 'M' AND pf.FORMULATIONFORMAT = 'P' THEN pf.STATEWICID END) AS CountNContMilkPow,
       COUNT(DISTINCT CASE WHEN pf.FORMULATYPE = 'N' AND pf.FORMULATIONBASE = 'M' AND pf.FORMULATIONFORMAT = 'R' THEN pf.STATEWICID END) AS CountNContReadyMilk,
       COUNT(DISTINCT CASE WHEN pf.FORMULATYPE = 'N' AND pf.FORMULATIONBASE = 'S' AND pf.FORMULATIONFORMAT = 'C' THEN pf.STATEWICID END) AS CountNContSoyCon,
       COUNT(DISTINCT CASE WHEN pf.FORMULATYPE = 'N' AND pf.FORMULATIONBASE = 'S' AND pf.FORMULATIONFORMAT = 'P' THEN pf.STATEWICID END) AS CountNContSoyPow,
       COUNT(DISTINCT CASE WHEN pf.FORMULATYPE = 'N' AND pf.FORMULATIONBASE = 'S' AND pf.FORMULATIONFORMAT = 'R' THEN pf.STATEWICID END) AS CountNContReadySoy,
       COUNT(DISTINCT CASE WHEN pf.FORMULATYPE = 'S' AND pf.FORMULATIONBASE = 'M' AND pf.FORMULATIONFORMAT = 'C' THEN pf.STATEWICID END) AS CountMilkSpecialCont,
       COUNT(DISTINCT CASE WHEN pf.FORMULATYPE = 'S' AND pf.FORMULATIONBASE = 'M' AND pf.FORMULATIONFORMAT = 'P' THEN pf.STATEWICID END) AS CountMilkSpecialPow,
       COUNT(DISTINCT CASE WHEN pf.FORMULATYPE = 'S' AND pf.FORMULATIONBASE = 'M' AND pf.FORMULATIONFORMAT = 'R' THEN pf.STATEWICID END) AS CountReadyMilkSpecial,
       COUNT(DISTINCT CASE WHEN pf.FORMULATYPE = 'S' AND pf.FORMULATIONBASE = 'S' AND pf.FORMULATIONFORMAT = 'C' THEN pf.STATEWICID END) AS CountSoySpecialCont,
       COUNT(DISTINCT CASE WHEN pf.FORMULATYPE = 'S' AND pf.FORMULATIONBASE = 'S' AND pf.FORMULATIONFORMAT = 'P' THEN pf.STATEWICID END) AS CountSoySpecialPow,
       COUNT(DISTINCT CASE WHEN pf.FORMULATYPE = 'S' AND pf.FORMULATIONBASE = 'S' AND pf.FORMULATIONFORMAT = 'R' THEN pf.STATEWICID END) AS CountReadySoySpecial
FROM PARTICIPANTFORMULA pf
LEFT JOIN AGENCY a ON a.AGENCYID = pf.AGENCYID
LEFT JOIN SERVICESITE s ON s.AGENCYID = pf.AGENCYID AND s.SERVICESITEID = pf.SERVICESITEID
WHERE pf.VOIDEDDATE IS NULL
GROUP BY pf.WICSTATUS, pf.AGENCYID, a.NAME, pf.SERVICESITEID, s.SERVICESITENAME, pf.PARTICIPATIONCYM;

-- FORMULAPACKAGE: a formula format's package sizes (041 ParticipantFormula, 044 the Summary Statistics Supplemental
-- report's formula section and CaseLoadManager's package counts)
CREATE TABLE FORMULAPACKAGE (
    FORMULATIONFORMAT varchar(1) NOT NULL,
    EQUIVALENTFACTOR decimal(18,4) NULL,
    MINIMUMUNITSONEQTRPKG decimal(18,2) NULL,
    MINIMUMUNITSHALFPKG decimal(18,2) NULL,
    MINIMUMUNITSTHREEQTRPKG decimal(18,2) NULL,
    MINIMUMUNITSFULLPKG decimal(18,2) NULL,
    PRIMARY KEY (FORMULATIONFORMAT)
);
-- The unduplicated counts of a state fiscal year and of a calendar year, one row a participant, as 041
-- CaseloadUnduplicated writes them: the month (CCYYMM), agency, clinic, WIC status and priority of her enrollment,
-- reported and redeemed participation (044 UnduplicatedEnrollmentYearlyState / UnduplicatedEnrollmentCalendar read them).
CREATE TABLE CaseloadCountUndupState (
    FiscalYear int NOT NULL,
    StateWICID varchar(8) NOT NULL,
    EnrollPartCYM int NULL,
    EnrollPartAgencyID varchar(3) NULL,
    EnrollPartServiceSiteID varchar(3) NULL,
    EnrollPartWICStatus varchar(1) NULL,
    EnrollPartPriority varchar(2) NULL,
    EnrollPartSubPriority varchar(2) NULL,
    ReportedPartCYM int NULL,
    ReportedPartAgencyID varchar(3) NULL,
    ReportedPartServiceSiteID varchar(3) NULL,
    ReportedPartWICStatus varchar(1) NULL,
    ReportedPartPriority varchar(2) NULL,
    ReportedPartSubPriority varchar(2) NULL,
    RedeemedPartCYM int NULL,
    RedeemedPartAgencyID varchar(3) NULL,
    RedeemedPartServiceSiteID varchar(3) NULL,
    RedeemedPartWICStatus varchar(1) NULL,
    RedeemedPartPriority varchar(2) NULL,
    RedeemedPartSubPriority varchar(2) NULL,
    AmountBreastfed varchar(1) NULL,
    CreateUserID varchar(20) NULL,
    CreateDTTM datetime NULL,
    PRIMARY KEY (FiscalYear, StateWICID)
);
CREATE TABLE CaseloadCountUndupCalendar (
    FiscalYear int NOT NULL,
    StateWICID varchar(8) NOT NULL,
    EnrollPartCYM int NULL,
    EnrollPartAgencyID varchar(3) NULL,
    EnrollPartServiceSiteID varchar(3) NULL,
    EnrollPartWICStatus varchar(1) NULL,
    EnrollPartPriority varchar(2) NULL,
    EnrollPartSubPriority varchar(2) NULL,
    ReportedPartCYM int NULL,
    ReportedPartAgencyID varchar(3) NULL,
    ReportedPartServiceSiteID varchar(3) NULL,
    ReportedPartWICStatus varchar(1) NULL,
    ReportedPartPriority varchar(2) NULL,
    ReportedPartSubPriority varchar(2) NULL,
    RedeemedPartCYM int NULL,
    RedeemedPartAgencyID varchar(3) NULL,
    RedeemedPartServiceSiteID varchar(3) NULL,
    RedeemedPartWICStatus varchar(1) NULL,
    RedeemedPartPriority varchar(2) NULL,
    RedeemedPartSubPriority varchar(2) NULL,
    AmountBreastfed varchar(1) NULL,
    CreateUserID varchar(20) NULL,
    CreateDTTM datetime NULL,
    PRIMARY KEY (FiscalYear, StateWICID)
);
-- The month's redemptions by agency ('00' the statewide row), WIC status and program, as 041 RedemptionReconciliation
-- writes them (044 FoodInstrumentPackageCost reads them).
CREATE TABLE RedemptionReconciliation (
    RedemptionCYM int NOT NULL,
    AgencyID varchar(3) NOT NULL,
    WICStatus varchar(1) NOT NULL,
    ProgramCode varchar(1) NOT NULL,
    SumFIRedeemed decimal(18,2) NULL,
    CountFIRedeemed int NULL,
    CountParticipantsRedeemed int NULL,
    CreateUserID varchar(20) NULL,
    CreateDTTM datetime NULL,
    PRIMARY KEY (RedemptionCYM, AgencyID, WICStatus, ProgramCode)
);
-- The month's caseload projection figures by agency and clinic, as 041 CaseloadProjection writes them (044
-- CaseloadProjection reads them).
CREATE TABLE CaseLoadProjection (
    AgencyID varchar(3) NOT NULL,
    ServiceSiteId varchar(3) NULL,
    ReportYear varchar(4) NOT NULL,
    ReportMonth varchar(2) NOT NULL,
    EnrollmentCountISS int NULL,
    RptdPartISS int NULL,
    RdmdPart30D int NULL,
    RdmdPartCO int NULL,
    RdmdFIS30D int NULL,
    RdmdFISCO int NULL,
    FoodExpCO decimal(18,2) NULL,
    AvgRdmdFICost30D decimal(18,2) NULL,
    AvgRdmdFICostCO decimal(18,2) NULL,
    AvgReconFICostISS decimal(18,2) NULL,
    CreateUserid varchar(20) NULL,
    CreateDTTM datetime NULL
);
-- The agencies' estimated eligibles of a fiscal year that 044's reports read (EstimatedEligCompRptdPart,
-- RdmdParticipationHiRiskPriorityGoal) under the name CaseLoadReportBase gives them: those the Estimated Eligible
-- Caseload window saves (AGENCYELIGIBLES).
CREATE VIEW LocalAgencyEligibles AS SELECT FISCALYEARID AS FiscalYearID, AGENCYID AS AgencyID, PREGNANTWOMEN AS PregnantWomen,
    POSTPARTUMWOMEN AS PostpartumWomen, INFANTS AS Infants, CHILDREN AS Children, PRIORITY1 AS Priority1, PRIORITY2 AS Priority2,
    PRIORITY3 AS Priority3 FROM AGENCYELIGIBLES;
-- The unduplicated counts of a federal fiscal year, one row a participant (044 CaseLoadReportBase's names): the
-- month (CCYYMM), agency and WIC status of her enrollment, reported and redeemed participation.
CREATE TABLE CaseloadCountUndupFederal (
    FiscalYear int NOT NULL,
    StateWICID varchar(8) NOT NULL,
    EnrollPartCYM int NULL,
    EnrollPartAgencyID varchar(3) NULL,
    EnrollPartWICStatus varchar(1) NULL,
    ReportedPartCYM int NULL,
    ReportedPartAgencyID varchar(3) NULL,
    ReportedPartWICStatus varchar(1) NULL,
    RedeemedPartCYM int NULL,
    RedeemedPartAgencyID varchar(3) NULL,
    RedeemedPartWICStatus varchar(1) NULL,
    PRIMARY KEY (FiscalYear, StateWICID)
);

-- FUNDOBLIGATIONVARIANT: Mapping/FundObligationVariantMapping.vb
CREATE TABLE FUNDOBLIGATIONVARIANT (
    STMTID int NOT NULL,
    ACCTGYR int NOT NULL,
    ACCTGPERIOD int NOT NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    REDEMPTIONVARIANTVALUE decimal(18,2) NULL,
    CASELOADVARIANTVALUE decimal(18,2) NULL,
    INFLATIONVARIANTVALUE decimal(18,2) NULL,
    PRIMARY KEY (STMTID, ACCTGYR, ACCTGPERIOD)
);

-- JOURNAL: Mapping/JournalMapping.vb
CREATE TABLE JOURNAL (
    JRNLID int NOT NULL,
    ACCTGYR int NULL,
    ACCTGPERIOD int NULL,
    JRNLTYPECD varchar(2) NULL,
    USERID varchar(20) NULL,
    JRNLPOSTDT datetime NULL,
    JRNLSTATUSCD varchar(1) NULL,
    JRNLDESC varchar(200) NULL,
    VALUETYPECD varchar(2) NULL,
    ACCRUALCD varchar(1) NULL,
    MODIFYDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    CREATEUSERID varchar(20) NULL,
    PRIMARY KEY (JRNLID)
);

-- JOURNALENTRY: Mapping/JournalEntryMapping.vb
CREATE TABLE JOURNALENTRY (
    JRNLID int NOT NULL,
    JRNLENTRYSEQ int NOT NULL,
    FUNDID int NULL,
    FINACCTCD int NULL,
    NATURALACCTCD int NULL,
    AGENCYID varchar(3) NULL,
    TRANDT datetime NULL,
    TRANAMT decimal(18,2) NULL,
    DEBITCREDITCD varchar(1) NULL,
    TRANDESC varchar(200) NULL,
    TRANREF varchar(20) NULL,
    POSTPERIODIND varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (JRNLID, JRNLENTRYSEQ)
);

-- NATURALACCOUNT: Mapping/NaturalAccountMapping.vb
CREATE TABLE NATURALACCOUNT (
    NATURALACCTCD int NOT NULL,
    NATURALACCTNAME varchar(50) NULL,
    NORMALACCTBALCD varchar(1) NULL,
    FINACCTTYPECD varchar(1) NULL,
    AGENCYREQDIND varchar(1) NULL,
    MANDATORYACCTIND varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (NATURALACCTCD)
);

-- REBATEACCOUNTTRANSACTION: Mapping/RebateAccountTransactionMapping.vb
CREATE TABLE REBATEACCOUNTTRANSACTION (
    ACCTTRANID int NOT NULL,
    INVOICEID int NULL,
    SUPPLIERID int NULL,
    TRANTYPECD varchar(1) NULL,
    TRANDT datetime NULL,
    TRANAMT decimal(18,2) NULL,
    REMARKS varchar(1000) NULL,
    PRINTEDINVOICEID int NULL,
    TRANREFERENCE varchar(15) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (ACCTTRANID)
);

-- REBATEAGREEMENT: Mapping/DistributionItemMapping.vb
CREATE TABLE REBATEAGREEMENT (
    SUPPLIERID int NOT NULL,
    AGREEMENTID int NOT NULL,
    BASEFOODCATEGORYID varchar(1) NULL,
    AGREEMENTTITLE varchar(120) NULL,
    EFFECTIVEDT datetime NULL,
    EXPIRATIONDT datetime NULL,
    BILLTOADDRESS1 varchar(50) NULL,
    BILLTOADDRESS2 varchar(50) NULL,
    BILLTOCITY varchar(30) NULL,
    BILLTOSTATECD varchar(2) NULL,
    BILLTOZIPCODE varchar(9) NULL,
    CONTACTSALUTATION varchar(5) NULL,
    CONTACTFIRSTNAME varchar(20) NULL,
    CONTACTLASTNAME varchar(25) NULL,
    TELEPHONE varchar(20) NULL,
    FAXNBR varchar(10) NULL,
    CONTRACTBASISCD varchar(1) NULL,
    ADJMETHODIND varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (SUPPLIERID, AGREEMENTID)
);

-- REBATEAGREEMENTITEM: Mapping/RebateAgreementItemMapping.vb
CREATE TABLE REBATEAGREEMENTITEM (
    SUPPLIERID int NOT NULL,
    AGREEMENTID int NOT NULL,
    SCHEDULEID int NOT NULL,
    PRODUCTID int NOT NULL,
    REBATEPERUNIT decimal(18,2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (SUPPLIERID, AGREEMENTID, SCHEDULEID, PRODUCTID)
);

-- REBATEAGREEMENTITEMRX: Mapping/RebateAgreementItemRxMapping.vb
CREATE TABLE REBATEAGREEMENTITEMRX (
    SUPPLIERID int NOT NULL,
    AGREEMENTID int NOT NULL,
    SCHEDULEID int NOT NULL,
    PRODUCTID int NOT NULL,
    DISTRIBUTIONITEMID int NOT NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (SUPPLIERID, AGREEMENTID, SCHEDULEID, PRODUCTID, DISTRIBUTIONITEMID)
);

-- REBATEINVOICE: Mapping/DistributionItemMapping.vb
CREATE TABLE REBATEINVOICE (
    INVOICEID decimal(18,2) NOT NULL,
    SUPPLIERID decimal(18,2) NULL,
    INVOICEDT datetime NULL,
    REDEEMEDYR numeric(4,0) NULL,
    REDEEMEDMO numeric(2,0) NULL,
    ADJTOINVOICEID decimal(18,2) NULL,
    INVOICEUNITS decimal(18,2) NULL,
    INVOICEAMT decimal(18,2) NULL,
    INVOICEBEGINBAL decimal(18,2) NULL,
    INVOICEENDBAL decimal(18,2) NULL,
    NBRBREASTFED decimal(18,2) NULL,
    NBRNONBREASTFED decimal(18,2) NULL,
    EXPRESSMAILREF varchar(40) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (INVOICEID)
);

-- REBATEINVOICEITEM: Mapping/DistributionItemMapping.vb
CREATE TABLE REBATEINVOICEITEM (
    INVOICEID int NOT NULL,
    INVOICESEQ int NOT NULL,
    SUPPLIERID int NULL,
    AGREEMENTID int NULL,
    SCHEDULEID int NULL,
    PRODUCTID int NULL,
    ISSUEYR int NULL,
    ISSUEMO int NULL,
    REBATEPERUNIT decimal(18,2) NULL,
    DISTRIBUTIONITEMID int NULL,
    UNITS decimal(18,2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (INVOICEID, INVOICESEQ)
);

-- REBATEEXTRACT: 049 DBRebateExtract (a row for each redeemed food instrument item a rebate invoice counts)
CREATE TABLE REBATEEXTRACT (
    SUPPLIERID int NULL,
    AGREEMENTID int NULL,
    SCHEDULEID int NULL,
    PRODUCTID int NULL,
    INVOICEID int NULL,
    BASEFOODCATEGORYID varchar(10) NULL,
    UOMCD varchar(10) NULL,
    ISSUEYR int NULL,
    ISSUEMO int NULL,
    REDEEMEDYR int NULL,
    REDEEMEDMO int NULL,
    REBATEPERUNIT decimal(18,4) NULL,
    SERIALNO varchar(20) NULL,
    DELIVERYSYSTEMTYPE varchar(1) NULL,
    FOODINSTRUMENTSETID int NULL,
    FOODINSTRUMENTID int NULL,
    ISSUEDDATE datetime NULL,
    PAIDDATE datetime NULL,
    PAIDAMT decimal(18,2) NULL,
    VENDORID varchar(6) NULL,
    PEERGROUP varchar(10) NULL,
    PHYSICALZIPCODE varchar(9) NULL,
    UNITS int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    DISTRIBUTIONITEMID int NULL,
    FOODINSTRUMENTTYPE varchar(1) NULL,
    ITEMPRICE decimal(18,2) NULL
);

-- STATEINVOICEPROFILE: 049 RptRebateInvoice (the state's sender, bank and signature on a rebate invoice's cover letter)
CREATE TABLE STATEINVOICEPROFILE (
    STATECD varchar(2) NOT NULL,
    SIGNATURENAME varchar(50) NULL,
    SIGNATURETITLE varchar(50) NULL,
    CONTACTSALUTATION varchar(5) NULL,
    CONTACTFIRSTNAME varchar(20) NULL,
    CONTACTLASTNAME varchar(25) NULL,
    CONTACTTELEPHONE varchar(20) NULL,
    CONTACTFAXNBR varchar(20) NULL,
    RETURNADDRESS1 varchar(50) NULL,
    RETURNADDRESS2 varchar(50) NULL,
    RETURNCITY varchar(30) NULL,
    RETURNSTATECD varchar(2) NULL,
    RETURNZIPCODE varchar(9) NULL,
    FOOTERLINE1 varchar(70) NULL,
    FOOTERLINE2 varchar(70) NULL,
    BANKNAME varchar(50) NULL,
    BANKADDRESS1 varchar(50) NULL,
    BANKADDRESS2 varchar(50) NULL,
    BANKCITY varchar(30) NULL,
    BANKSTATECD varchar(2) NULL,
    BANKZIPCODE varchar(9) NULL,
    BANKCONTACTSALUTATION varchar(5) NULL,
    BANKCONTACTFIRSTNAME varchar(20) NULL,
    BANKCONTACTLASTNAME varchar(25) NULL,
    BANKCONTACTTELEPHONE varchar(20) NULL,
    BANKABANBR varchar(25) NULL,
    BANKACCOUNTNBR varchar(25) NULL,
    REFERENCE varchar(40) NULL,
    PRIMARY KEY (STATECD)
);

-- REBATEMFCTRPRODUCT: Mapping/DistributionItemMapping.vb
CREATE TABLE REBATEMFCTRPRODUCT (
    SUPPLIERID int NOT NULL,
    PRODUCTID int NOT NULL,
    BASEFOODCATEGORYID varchar(1) NULL,
    UOMCD varchar(3) NULL,
    PRODUCTDESC varchar(100) NULL,
    UPC varchar(30) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (SUPPLIERID, PRODUCTID)
);

-- REBATESCHEDULE: Mapping/DistributionItemMapping.vb
CREATE TABLE REBATESCHEDULE (
    AGREEMENTID int NOT NULL,
    SUPPLIERID int NOT NULL,
    SCHEDULEID int NOT NULL,
    ADJEFFECTIVEDT datetime NULL,
    PRIMARY KEY (AGREEMENTID, SUPPLIERID, SCHEDULEID)
);

-- REBATESUPPLIER: Mapping/RebateSupplierMapping.vb
CREATE TABLE REBATESUPPLIER (
    SUPPLIERID int NOT NULL,
    SUPPLIERNAME varchar(50) NULL,
    ADDRESS1 varchar(50) NULL,
    ADDRESS2 varchar(50) NULL,
    CITY varchar(30) NULL,
    STATECD varchar(2) NULL,
    ZIPCODE varchar(9) NULL,
    CONTACTSALUTATION varchar(5) NULL,
    CONTACTFIRSTNAME varchar(20) NULL,
    CONTACTLASTNAME varchar(25) NULL,
    EMAILADDRESS varchar(25) NULL,
    TELEPHONE varchar(20) NULL,
    FAXNBR varchar(10) NULL,
    FEDERALTAXID varchar(9) NULL,
    STATUSCD varchar(2) NULL,
    REMARKS varchar(1000) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (SUPPLIERID)
);

-- STATEMENT: Mapping/StatementMapping.vb, 059_WICVendor/src/Mapping/StatementMapping.vb
CREATE TABLE STATEMENT (
    STMTID int NOT NULL,
    STMTDESC varchar(50) NULL,
    STMTTEMPLATENAME varchar(1000) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (STMTID)
);

-- STATEMENTLINE: Mapping/StatementLineMapping.vb
CREATE TABLE STATEMENTLINE (
    STMTID int NOT NULL,
    STMTPAGENBR int NOT NULL,
    STMTROWID int NOT NULL,
    STMTROWDESC varchar(100) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (STMTID, STMTPAGENBR, STMTROWID)
);

-- STATEMENTLINEACCOUNT: Mapping/StatementLineAccountMapping.vb
CREATE TABLE STATEMENTLINEACCOUNT (
    STMTID int NOT NULL,
    STMTPAGENBR int NOT NULL,
    STMTROWID int NOT NULL,
    FINACCTCD int NOT NULL,
    NATURALACCTCD int NOT NULL,
    MODIFYDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    CREATEUSERID varchar(20) NULL,
    PRIMARY KEY (STMTID, STMTPAGENBR, STMTROWID, FINACCTCD, NATURALACCTCD)
);

-- V_FI_REDEEMED (a view in the product; a table here): Mapping/FoodInstrumentsRedeemedMapping.vb
CREATE TABLE V_FI_REDEEMED (
    PARTICIPATIONDATE varchar(6) NULL,
    SerialNo varchar(8) NULL,
    PAIDDATE datetime NULL,
    PAIDAMT decimal(18,2) NULL
);

-- V_JOURNAL_LIST: Mapping/JournalListItemMapping.vb; one row per journal entry, with its journal's year, period,
-- status, type and creator and the names of its fund, accounts and agency.
CREATE VIEW V_JOURNAL_LIST AS
SELECT j.ACCTGYR AS AccountingYear, j.ACCTGPERIOD AS AccountingPeriod, j.JRNLSTATUSCD AS JournalStatusCode,
       j.JRNLPOSTDT AS PostedDate, j.VALUETYPECD AS ValueTypeCode, j.JRNLTYPECD AS JournalType, e.JRNLID AS JournalId,
       e.JRNLENTRYSEQ AS JournalSeq, e.TRANDT AS TransactionDate, e.TRANDESC AS TransactionDescription,
       e.TRANAMT AS TransactionAmount, e.DEBITCREDITCD AS DebitCredit, e.POSTPERIODIND AS PostPeriod,
       f.FUNDNAME AS FundName, fa.FINACCTNAME AS FinancialAccountName, na.NATURALACCTNAME AS NaturalAccountName,
       a.NAME AS AgencyName, j.CREATEUSERID AS CreateUserId, e.FUNDID AS FundId, e.FINACCTCD AS FinancialAccountCode,
       e.NATURALACCTCD AS NaturalAccountCode, e.AGENCYID AS AgencyId
FROM JOURNALENTRY e
JOIN JOURNAL j ON j.JRNLID = e.JRNLID
LEFT JOIN FUND f ON f.FUNDID = e.FUNDID
LEFT JOIN FINANCIALACCOUNT fa ON fa.FINACCTCD = e.FINACCTCD
LEFT JOIN NATURALACCOUNT na ON na.NATURALACCTCD = e.NATURALACCTCD
LEFT JOIN AGENCY a ON a.AGENCYID = e.AGENCYID;

-- V_REBATE_PROJECTION (a view in the product; a table here): Mapping/DistributionItemMapping.vb
CREATE TABLE V_REBATE_PROJECTION (
    SUPPLIERID int NULL,
    SUPPLIERNAME varchar(50) NULL,
    BASEFOODCATEGORYID varchar(1) NULL,
    MONTHOFREDEMPTION varchar(6) NULL,
    ISSUEMONTH varchar(6) NULL,
    DISTRIBUTIONITEMID int NULL,
    DESCRIPTION varchar(60) NULL,
    FOODSUBCATEGORY varchar(60) NULL,
    FORMULAFORMULATION varchar(271) NULL,
    FORMULATYPE varchar(135) NULL,
    PEERGROUP int NULL,
    AVERAGEPRICE decimal(18,2) NULL,
    ACTUALPRICE decimal(18,2) NULL,
    ESTIMATEDUNITS int NULL,
    REBATEPERUNIT decimal(18,2) NULL
);

-- V_REBATE_SUPPLIER_LIST: Mapping/DistributionItemMapping.vb (RebateSupplierListItemMapping); one row per rebate
-- supplier with its address, telephone and status, and the dates of its latest agreement.
CREATE VIEW V_REBATE_SUPPLIER_LIST AS
SELECT s.SUPPLIERID AS SupplierId, s.SUPPLIERNAME AS SupplierName,
       TRIM(COALESCE(s.ADDRESS1, '') || ' ' || COALESCE(s.ADDRESS2, '') || ', ' || COALESCE(s.CITY, '') || ' ' || COALESCE(s.STATECD, '') || ' ' || COALESCE(s.ZIPCODE, '')) AS Address,
       s.TELEPHONE AS Telephone, s.STATUSCD AS Status,
       (SELECT a.EFFECTIVEDT FROM REBATEAGREEMENT a WHERE a.SUPPLIERID = s.SUPPLIERID ORDER BY a.EFFECTIVEDT DESC LIMIT 1) AS EffectiveDate,
       (SELECT a.EXPIRATIONDT FROM REBATEAGREEMENT a WHERE a.SUPPLIERID = s.SUPPLIERID ORDER BY a.EFFECTIVEDT DESC LIMIT 1) AS ExpirationDate
FROM REBATESUPPLIER s;

-- ======== 050_WICFoodInstruments

-- BankExceptionHistory: Mapping/BankExceptionHistoryMapping.vb
CREATE TABLE BankExceptionHistory (
    BankExceptionHistoryID int NOT NULL,
    ActionID varchar(8) NULL,
    LOGID int NULL,
    SERIALNO varchar(8) NULL,
    SerialNoPostedTo varchar(8) NULL,
    PAIDDATE datetime NULL,
    PAIDAMT decimal(18,2) NULL,
    REJECTIONDATE datetime NULL,
    REJECTIONCODE varchar(2) NULL,
    PRESENTMENTAMT decimal(18,2) NULL,
    STAMPNUMBER varchar(7) NULL,
    ERRORMSGID varchar(10) NULL,
    PROGRAMCODE varchar(1) NULL,
    PAIDIND varchar(1) NULL,
    REAPPLYIND varchar(1) NULL,
    BankFileName varchar(50) NULL,
    ConsignmentMachineId varchar(50) NULL,
    ArchivedCREATEUSERID varchar(20) NULL,
    ArchivedCREATEDTTM datetime NULL,
    ArchivedMODIFYUSERID varchar(20) NULL,
    ArchivedMODIFYDTTM datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    Active varchar(1) NULL,
    PRIMARY KEY (BankExceptionHistoryID)
);

-- BASEFOODCATEGORY: Mapping/BaseFoodCategoryMapping.vb
CREATE TABLE BASEFOODCATEGORY (
    BASEFOODCATEGORYID varchar(1) NOT NULL,
    DESCRIPTION varchar(30) NULL,
    SORTVALUE int NULL,
    PRICESURVEYSORTVALUE int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (BASEFOODCATEGORYID)
);

-- BaseFoodCategoryLimits: Mapping/BaseFoodCategoryLimitsMapping.vb
CREATE TABLE BaseFoodCategoryLimits (
    WICSTATUS varchar(1) NOT NULL,
    AGECATEGORYID varchar(1) NOT NULL,
    BASEFOODCATEGORYID varchar(1) NOT NULL,
    BREASTFEEDINGAMOUNT varchar(1) NOT NULL,
    Multiples varchar(1) NOT NULL,
    InitialQty decimal(18,2) NULL,
    MinQty decimal(18,2) NULL,
    MaxQty decimal(18,2) NULL,
    MaxRX decimal(18,2) NULL,
    MaxFPIII decimal(18,2) NULL,
    MaxQtyOnCheck decimal(18,2) NULL,
    IncrementQty decimal(18,2) NULL,
    RetailPkgQty decimal(18,2) NULL,
    Distribution varchar(1) NULL,
    Active varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (WICSTATUS, AGECATEGORYID, BASEFOODCATEGORYID, BREASTFEEDINGAMOUNT, Multiples)
);

-- BASEFOODCOMBINATIONMAXIMUM: Mapping/BaseMappings.vb
CREATE TABLE BASEFOODCOMBINATIONMAXIMUM (
    WICSTATUS varchar(1) NOT NULL,
    AGECATEGORYID varchar(1) NOT NULL,
    BASEFOODCATEGORYID varchar(1) NOT NULL,
    BASEFOODCATEGORYID2 varchar(1) NOT NULL,
    AMOUNTBREASTFEEDING varchar(1) NOT NULL,
    DESCRIPTION varchar(60) NULL,
    INITIALCOMBINEDUNITS decimal(18,2) NULL,
    MAXIMUMCOMBINEDUNITS decimal(18,2) NULL,
    MAXIMUMCOMBINEDUNITSENHANCED decimal(18,2) NULL,
    UNITOFMEASURE varchar(3) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (WICSTATUS, AGECATEGORYID, BASEFOODCATEGORYID, BASEFOODCATEGORYID2, AMOUNTBREASTFEEDING)
);

-- BatchIssueDetail: Mapping/BaseMappings.vb
CREATE TABLE BatchIssueDetail (
    BatchIssueID int NOT NULL,
    FoodInstrumentSetID int NOT NULL,
    ReceivedDate datetime NULL,
    AddedDttm datetime NULL,
    MailedAddress varchar(255) NULL,
    CreateUserID varchar(20) NULL,
    CreateDttm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDttm datetime NULL,
    PRIMARY KEY (BatchIssueID, FoodInstrumentSetID)
);

-- BatchIssueError: Mapping/BaseMappings.vb
CREATE TABLE BatchIssueError (
    BatchIssueID int NOT NULL,
    StateWicID varchar(8) NOT NULL,
    ErrorTxt varchar(255) NULL,
    CreateUserID varchar(20) NULL,
    CreateDttm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDttm datetime NULL,
    PRIMARY KEY (BatchIssueID, StateWicID)
);

-- CERTCONTACT: Mapping/CertificationMapping.vb, 055_WICParticipant/src/Mapping/CertRiskFactorListItemMapping.vb, 055_WICParticipant/src/Mapping/CertificationMapping.vb
CREATE TABLE CERTCONTACT (
    CERTIFICATIONID int NOT NULL,
    STATEWICID varchar(8) NULL,
    CERTSTARTDATE datetime NULL,
    CERTEFFECTIVEDATE datetime NULL,
    CERTENDDATE datetime NULL,
    CERTTERMDATE datetime NULL,
    CERTINELIGIBLEDATE datetime NULL,
    CERTASSIGNEDPRIORITY varchar(1) NULL,
    CERTASSIGNEDSUBPRIORITY varchar(1) NULL,
    CREATEDTTM datetime NULL,
    PREGNANCYID int NULL,
    POSTPARTUMID int NULL,
    CERTTERMREASON varchar(1) NULL,
    VOCDOCUMENT varchar(1) NULL,
    CERTINELIGIBLEREASON varchar(1) NULL,
    AGENCYID varchar(3) NULL,
    MANUALCERT varchar(1) NULL,
    MANUALCERTREASON varchar(2) NULL,
    CERTWICSTATUS varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    UPDATERECORD varchar(1) NULL,
    SERVICESITEID varchar(3) NULL,
    MANUALCHECKSISSUED varchar(1) NULL,
    PHYSICALLYPRESENT varchar(1) NULL,
    CDCREPORTEDDT datetime NULL,
    REASONNOTPRESENT varchar(2) NULL,
    RIGHTSESIGNID int NULL,
    TERMINATIONNOTICE varchar(1) NULL,
    HIGHRISK varchar(1) NULL,
    ADDSETID int NULL,
    VOCCOUNT int NULL,
    OLDRESIDENCYPROOF varchar(2) NULL,
    OLDRESIDENCYVERIFIEDDATE datetime NULL,
    OLDIDENTIFICATIONPROOF varchar(2) NULL,
    RESOLVEHIGHRISK varchar(1) NULL,
    PRIMARY KEY (CERTIFICATIONID)
);

-- COMPLIANCEBUYFI: Mapping/BaseMappings.vb, 059_WICVendor/src/Mapping/ComplianceBuyListItemMapping.vb; a benefit printed for a
-- compliance buy (050 ComplianceBuyFI.CreateInsert names no EducationalBuy) is not an educational buy's, 'N' (059 GetComplainceBuyFI
-- reads 'id,EducationalBuy').
CREATE TABLE COMPLIANCEBUYFI (
    COMPLIANCEBUYFIID int NOT NULL,
    COMPLIANCEBUYID int NULL,
    FoodInstrumentId int NULL,
    VENDORID varchar(6) NULL,
    PROGRAMCODE varchar(1) NULL,
    DeliverySystemType varchar(8) NULL,
    SerialNo varchar(20) NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    EducationalBuy varchar(1) NULL DEFAULT 'N',
    PRIMARY KEY (COMPLIANCEBUYFIID)
);

-- DEFAULTFOODITEM: Mapping/BaseMappings.vb
CREATE TABLE DEFAULTFOODITEM (
    WICSTATUS varchar(1) NOT NULL,
    AGECATEGORYID varchar(1) NOT NULL,
    BASEFOODCATEGORYID varchar(1) NOT NULL,
    FOODITEMID int NOT NULL,
    EFFECTIVEDATE datetime NULL,
    EXPIRATIONDATE datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (WICSTATUS, AGECATEGORYID, BASEFOODCATEGORYID, FOODITEMID)
);

-- EbtAuthorizedUpc: Mapping/UpcMapping.vb
CREATE TABLE EbtAuthorizedUpc (
    UpcCd varchar(20) NOT NULL,
    StateCd varchar(2) NOT NULL,
    UpcDESCRIPTION varchar(40) NULL,
    UnitOfMeasureCd varchar(6) NULL,
    UpcPackageSizeUnits decimal(18,2) NULL,
    Quantity decimal(18,2) NULL,
    Allowable varchar(1) NULL,
    StartDate datetime NULL,
    EndDate datetime NULL,
    PLUInd varchar(1) NULL,
    DistributionItemID int NULL,
    FOODCATEGORYCD varchar(2) NULL,
    FOODSUBCATEGORYCD varchar(3) NULL,
    BENEFITUNIT varchar(255) NULL,
    ITEMPRICE decimal(18,2) NULL,
    PRICETYPE varchar(255) NULL,
    CARDACCEPTORIDENTIFICATIONCODE varchar(255) NULL,
    PURCHASEINDICATOR int NULL,
    UPCPLUDATALENGTH varchar(255) NULL,
    REBATEITEM varchar(255) NULL,
    SHORTPRODUCTDESCRIPTION varchar(255) NULL,
    PRODUCTSTATUS varchar(255) NULL,
    PRESCRIPTIONREQUIRED varchar(1) NULL,
    MANUALAUTHORIZATIONFLAG varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    IncludeInInventoryAudit varchar(1) NULL,
    MARCalcMethod varchar(255) NULL,
    PRIMARY KEY (UpcCd, StateCd)
);

-- EDUCATIONCONTACT: Mapping/EducationContactMapping.vb, 055_WICParticipant/src/Mapping/EducationContactMapping.vb
CREATE TABLE EDUCATIONCONTACT (
    STATEWICID varchar(8) NOT NULL,
    CONTACTDATE datetime NOT NULL,
    CONTACTMETHOD varchar(1) NOT NULL,
    CONTACTTYPE varchar(1) NOT NULL,
    CERTSTARTDATE datetime NULL,
    WICSTATUS varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    NOSHOW varchar(1) NULL,
    REFUSED varchar(1) NULL,
    PRIMARY KEY (STATEWICID, CONTACTDATE, CONTACTMETHOD, CONTACTTYPE)
);

-- FOODDISTRIBUTIONITEM: Mapping/FoodDistributionItemMapping.vb
CREATE TABLE FOODDISTRIBUTIONITEM (
    DISTRIBUTIONITEMID int NOT NULL,
    DESCRIPTION varchar(60) NULL,
    ACTIVE varchar(1) NULL,
    BASEFOODCATEGORYID varchar(255) NULL,
    FOODCATEGORYCD varchar(2) NULL,
    FOODSUBCATEGORYCD varchar(3) NULL,
    EBTCATSUBCATUNITCONVERSION decimal(18,2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    IncludeInInventoryAudit varchar(1) NULL,
    AllowDirectShip varchar(1) NULL,
    DSPrice decimal(18,2) NULL,
    AllowServiceSiteRedemption varchar(1) NULL,
    ServiceSiteRedemptionPrice decimal(18,2) NULL,
    PRIMARY KEY (DISTRIBUTIONITEMID)
);

-- FOODDISTRIBUTIONITEMPRICEMULTIPLIER: Mapping/FoodDistributionItemMultiplierMapping.vb
CREATE TABLE FOODDISTRIBUTIONITEMPRICEMULTIPLIER (
    DISTRIBUTIONITEMID int NOT NULL,
    CHILDDISTRIBUTIONITEMID int NOT NULL,
    MULTIPLIER float NOT NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (DISTRIBUTIONITEMID, CHILDDISTRIBUTIONITEMID, MULTIPLIER)
);

-- FOODINSTRUMENT: Mapping/FoodInstrumentMapping.vb
CREATE TABLE FOODINSTRUMENT (
    FOODINSTRUMENTID int NOT NULL,
    FOODINSTRUMENTSETID int NULL,
    PROGRAMCODE varchar(1) NULL,
    DELIVERYSYSTEMTYPE varchar(1) NULL,
    SERIALNO varchar(8) NULL,
    ISSUEDCODE varchar(1) NULL,
    REBATE varchar(1) NULL,
    PHARMACYALLOWED varchar(1) NULL,
    VOIDEDDATE datetime NULL,
    VOIDREASON varchar(1) NULL,
    REPORTEDSTOLENDATE datetime NULL,
    REPORTEDLOSTDATE datetime NULL,
    EXPIRATIONDATE datetime NULL,
    STAFFIDVOIDSTOLEN varchar(10) NULL,
    FOODINSTRUMENTTYPE varchar(5) NULL,
    OBLIGATIONAMT decimal(18,2) NULL,
    PRESENTMENTAMT decimal(18,2) NULL,
    PAIDAMT decimal(18,2) NULL,
    PAIDDATE datetime NULL,
    REJECTED varchar(1) NULL,
    RECONCILED varchar(1) NULL,
    STAMPNUMBER varchar(7) NULL,
    VENDORID varchar(6) NULL,
    PEERGROUP int NULL,
    FOODINSTRUMENTESIGNID int NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRINTEDAMOUNT decimal(18,2) NULL,
    BankFileName varchar(50) NULL,
    ShipTo varchar(1) NULL,
    ShipToAddress varchar(50) NULL,
    ShipToCity varchar(30) NULL,
    ShipToStateCD varchar(2) NULL,
    ShipToZIPCode varchar(9) NULL,
    Reprint varchar(1) NULL,
    PRIMARY KEY (FOODINSTRUMENTID)
);

-- FOODINSTRUMENTESIGN: Mapping/FoodInstrumentSignatureMapping.vb
CREATE TABLE FOODINSTRUMENTESIGN (
    FOODINSTRUMENTESIGNID int NOT NULL,
    SIGNEDDTTM datetime NULL,
    CSIGNATURE text NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FOODINSTRUMENTESIGNID)
);

-- FOODINSTRUMENTITEM: Mapping/FoodInstrumentItemMapping.vb
CREATE TABLE FOODINSTRUMENTITEM (
    FOODINSTRUMENTID int NOT NULL,
    DISTRIBUTIONITEMID int NOT NULL,
    ITEMQUANTITY decimal(18,2) NULL,
    FOODITEMID int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FOODINSTRUMENTID, DISTRIBUTIONITEMID)
);

-- FOODINSTRUMENTITEMDETAIL: Mapping/FoodInstrumentItemDetailMapping.vb
CREATE TABLE FOODINSTRUMENTITEMDETAIL (
    DETAILITEMID int NOT NULL,
    FOODINSTRUMENTID int NULL,
    FOODCATEGORYCD varchar(2) NULL,
    FOODSUBCATEGORYCD varchar(2) NULL,
    DISTRIBUTIONITEMID int NOT NULL,
    ITEMQUANTITY decimal(18,2) NULL,
    TRANSACTIONTYPEID varchar(10) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    HOUSEHOLDCHANGEEBTID int NOT NULL,
    FOODINSTRUMENTSETID int NOT NULL,
    FILENAME varchar(15) NULL,
    PRIMARY KEY (DETAILITEMID, DISTRIBUTIONITEMID, HOUSEHOLDCHANGEEBTID, FOODINSTRUMENTSETID)
);

-- FOODINSTRUMENTPRINT: Mapping/FoodInstrumentPrintMapping.vb
CREATE TABLE FOODINSTRUMENTPRINT (
    FOODINSTRUMENTPRINTID int NOT NULL,
    FOODINSTRUMENTID int NULL,
    PRINTREASON varchar(2) NULL,
    MACHINEID varchar(100) NULL,
    USERID varchar(20) NULL,
    SERIALNO int NULL,
    BANKTRANSITNUMBER varchar(25) NULL,
    ACCOUNTNUMBER varchar(25) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FOODINSTRUMENTPRINTID)
);

-- FOODINSTRUMENTREJECTION: Mapping/FoodInstrumentRejectionMapping.vb
CREATE TABLE FOODINSTRUMENTREJECTION (
    FOODINSTRUMENTID int NOT NULL,
    REJECTIONDATE datetime NOT NULL,
    REJECTIONCODE varchar(2) NOT NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FOODINSTRUMENTID, REJECTIONDATE, REJECTIONCODE)
);

-- FOODINSTRUMENTSET: Mapping/FoodInstrumentSetMapping.vb
CREATE TABLE FOODINSTRUMENTSET (
    FOODINSTRUMENTSETID int NOT NULL,
    STATEWICID varchar(9) NULL,
    AGENCYID varchar(3) NULL,
    SERVICESITEID varchar(3) NULL,
    WICSTATUS varchar(2) NULL,
    ISSUEDDATE datetime NULL,
    PARTICIPATIONDATE varchar(255) NULL,
    FIRSTUSEDATE datetime NULL,
    LASTUSEDATE datetime NULL,
    PACKAGESIZE varchar(1) NULL,
    OVERRIDEREASON varchar(1) NULL,
    COMPLIANCEBUY varchar(1) NULL,
    MAILED varchar(1) NULL,
    PRIORITY varchar(1) NULL,
    SUBPRIORITY varchar(1) NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    AMOUNTBREASTFED varchar(1) NULL,
    PRINTEDFDTU datetime NULL,
    CycleAdjust varchar(1) NULL,
    Added varchar(1) NULL,
    Replacement varchar(1) NULL,
    PRIMARY KEY (FOODINSTRUMENTSETID)
);

-- FOODINSTRUMENTTYPE: Mapping/FoodInstrumentTypeMapping.vb
CREATE TABLE FOODINSTRUMENTTYPE (
    FOODINSTRUMENTTYPE varchar(5) NOT NULL,
    LOWVAR varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FOODINSTRUMENTTYPE)
);

-- FOODINSTRUMENTTYPEITEM: Mapping/FoodInstrumentTypeItemMapping.vb
CREATE TABLE FOODINSTRUMENTTYPEITEM (
    FOODINSTRUMENTTYPE varchar(5) NOT NULL,
    DISTRIBUTIONITEMID int NOT NULL,
    QUANTITY decimal(18,2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FOODINSTRUMENTTYPE, DISTRIBUTIONITEMID)
);

-- FOODINSTRUMENTTYPEWICSTATUS: Mapping/FoodInstrumentTypeWicStatusMapping.vb
CREATE TABLE FOODINSTRUMENTTYPEWICSTATUS (
    FOODINSTRUMENTTYPE varchar(5) NOT NULL,
    WICSTATUS varchar(1) NOT NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FOODINSTRUMENTTYPE, WICSTATUS)
);

-- FOODITEM: Mapping/FoodItemMapping.vb
CREATE TABLE FOODITEM (
    FOODITEMID int NOT NULL,
    BASEFOODCATEGORYID varchar(1) NULL,
    DESCRIPTION varchar(60) NULL,
    ACTIVE varchar(1) NULL,
    EFFECTIVEDATE datetime NULL,
    EXPIRATIONDATE datetime NULL,
    ISPACK varchar(1) NULL,
    NUMBERINPACK int NULL,
    UNITOFMEASURE varchar(3) NULL,
    CONTAINERFORMULATIONUNITS decimal(18,2) NULL,
    FORMULAYIELD decimal(18,2) NULL,
    DISTRIBUTIONRULE varchar(1) NULL,
    CHECKNUMBER varchar(10) NULL,
    REBATECONTRACT varchar(1) NULL,
    PRORATE varchar(1) NULL,
    MinimumProrateQtyEnabled varchar(1) NULL,
    MinimumProrateQty decimal(18,2) NULL,
    ProrationRule varchar(1) NULL,
    REQUIRESMEDICALRX varchar(1) NULL,
    MILKSUBSTITUTIONTYPE varchar(2) NULL,
    ISENHBFONLY varchar(1) NULL,
    SortOrder int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FOODITEMID)
);

-- FOODITEMFORMULA: Mapping/FoodItemFormulaMapping.vb
CREATE TABLE FOODITEMFORMULA (
    FOODITEMFORMULAID int NOT NULL,
    FOODITEMID int NULL,
    FORMULATYPE varchar(1) NULL,
    FORMULATIONBASE varchar(1) NULL,
    FORMULATIONFORMAT varchar(1) NULL,
    CLASSIFICATION varchar(1) NULL,
    SOURCECD varchar(2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FOODITEMFORMULAID)
);

-- FoodItemLimits: Mapping/FoodItemLimitsMapping.vb
CREATE TABLE FoodItemLimits (
    FoodItemID int NOT NULL,
    WICSTATUS varchar(1) NOT NULL,
    AGECATEGORYID varchar(1) NOT NULL,
    BREASTFEEDINGAMOUNT varchar(1) NOT NULL,
    Multiples varchar(1) NOT NULL,
    InitialQty decimal(18,2) NULL,
    MinQty decimal(18,2) NULL,
    MaxQty decimal(18,2) NULL,
    MaxRX decimal(18,2) NULL,
    MaxFPIII decimal(18,2) NULL,
    MaxQtyOnCheck decimal(18,2) NULL,
    IncrementQty decimal(18,2) NULL,
    RetailPkgQty decimal(18,2) NULL,
    Distribution varchar(1) NULL,
    Active varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FoodItemID, WICSTATUS, AGECATEGORYID, BREASTFEEDINGAMOUNT, Multiples)
);

-- FOODPACKAGE: Mapping/FoodPackageMapping.vb
CREATE TABLE FOODPACKAGE (
    FOODPACKAGEID int NOT NULL,
    DESCRIPTION varchar(30) NULL,
    WICSTATUS varchar(1) NULL,
    AGECATEGORYID varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FOODPACKAGEID)
);

-- FOODPACKAGEBASEFOODCAT: Mapping/FoodPackageBaseFoodCategoryMapping.vb
CREATE TABLE FOODPACKAGEBASEFOODCAT (
    FOODPACKAGEID int NOT NULL,
    BASEFOODCATEGORYID varchar(1) NOT NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FOODPACKAGEID, BASEFOODCATEGORYID)
);

-- FOODPACKAGEITEM: Mapping/FoodPackageItemMapping.vb
CREATE TABLE FOODPACKAGEITEM (
    FOODPACKAGEITEMID int NOT NULL,
    FOODPACKAGEID int NULL,
    BASEFOODCATEGORYID varchar(1) NULL,
    FOODITEMID int NULL,
    SUGGESTEDQUANTITY decimal(18,2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FOODPACKAGEITEMID)
);

-- FOODPRESCRIPTION: Mapping/FoodPrescriptionMapping.vb
CREATE TABLE FOODPRESCRIPTION (
    STATEWICID varchar(8) NOT NULL,
    PRESCRIPTIONDATE datetime NOT NULL,
    ENHBFITEMSADDED varchar(1) NULL,
    WICSTATUS varchar(1) NULL,
    FOODPRESCRIPTIONTYPEID int NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (STATEWICID, PRESCRIPTIONDATE)
);

-- FOODPRESCRIPTIONITEM: Mapping/FoodPrescriptionItemMapping.vb
CREATE TABLE FOODPRESCRIPTIONITEM (
    STATEWICID varchar(8) NOT NULL,
    PRESCRIPTIONDATE datetime NOT NULL,
    FOODITEMID int NOT NULL,
    ITEMQUANTITY decimal(18,2) NULL,
    SPECIALRXSTART datetime NULL,
    SPECIALRXEND datetime NULL,
    VERBALIND varchar(1) NULL,
    PHYSICIANNAME varchar(50) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (STATEWICID, PRESCRIPTIONDATE, FOODITEMID)
);

-- FOODPRESCRIPTIONITEMREASON: Mapping/FoodPrescriptionItemReasonMapping.vb
CREATE TABLE FOODPRESCRIPTIONITEMREASON (
    STATEWICID varchar(8) NOT NULL,
    PRESCRIPTIONDATE datetime NOT NULL,
    FOODITEMID int NOT NULL,
    REASONCODE varchar(2) NOT NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (STATEWICID, PRESCRIPTIONDATE, FOODITEMID, REASONCODE)
);

-- FOODPRESCRIPTIONTYPE: Mapping/FoodPrescriptionTypeMapping.vb
CREATE TABLE FOODPRESCRIPTIONTYPE (
    FOODPRESCRIPTIONTYPEID int NOT NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FOODPRESCRIPTIONTYPEID)
);

-- FOODPRESCRIPTIONTYPEITEM: Mapping/FoodPrescriptionTypeItemMapping.vb
CREATE TABLE FOODPRESCRIPTIONTYPEITEM (
    FOODPRESCRIPTIONTYPEID int NOT NULL,
    FOODITEMID int NOT NULL,
    QUANTITY decimal(18,2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FOODPRESCRIPTIONTYPEID, FOODITEMID)
);

-- INVALIDBFCCOMBO: Mapping/FormulaItemMapping.vb
CREATE TABLE INVALIDBFCCOMBO (
    BASEFOODCATEGORYID varchar(1) NOT NULL,
    OTHERBASEFOODCATEGORYID varchar(30) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (BASEFOODCATEGORYID)
);

-- ITEMPURCHASESIZE: Mapping/ItemPurchaseSizeMapping.vb
CREATE TABLE ITEMPURCHASESIZE (
    ITEMPURCHASESIZEID int NOT NULL,
    FOODITEMID int NULL,
    DISTRIBUTIONITEMID int NULL,
    QUANTITY decimal(18,2) NULL,
    LINKAGETYPE varchar(1) NULL,
    LINKEDDISTRIBUTIONITEMID int NULL,
    CONVERSIONFACTOR decimal(18,2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (ITEMPURCHASESIZEID)
);

-- MEMBER: Mapping/MemberMapping.vb, 055_WICParticipant/src/Mapping/MemberMapping.vb
CREATE TABLE MEMBER (
    STATEWICID varchar(8) NOT NULL,
    MEDICALHOMEID int NULL,
    HOUSEHOLDID varchar(8) NULL,
    AGENCYID varchar(3) NULL,
    SERVICESITEID varchar(3) NULL,
    APPLICATIONDATE datetime NULL,
    LASTNAME varchar(25) NULL,
    FIRSTNAME varchar(20) NULL,
    MIDDLEINITIAL varchar(1) NULL,
    DATEOFBIRTH datetime NULL,
    GENDER varchar(1) NULL,
    RACEETHNICITY varchar(3) NULL,
    MOTHERFIRSTNAME varchar(20) NULL,
    MOTHERMIDDLEINITIAL varchar(1) NULL,
    MOTHERLASTNAME varchar(25) NULL,
    RESIDENCYPROOF varchar(2) NULL,
    IDENTIFICATIONPROOF varchar(2) NULL,
    DISABILITY varchar(1) NULL,
    HARDSHIP1 varchar(1) NULL,
    HARDSHIP2 varchar(1) NULL,
    HARDSHIP3 varchar(1) NULL,
    HARDSHIP4 varchar(1) NULL,
    HARDSHIP5 varchar(1) NULL,
    HARDSHIP6 varchar(1) NULL,
    INSURANCETYPE varchar(1) NULL,
    MEDICALHOMETYPE varchar(10) NULL,
    ISSUANCEFREQUENCY varchar(1) NULL,
    FOLLOWUPFREQUENCY varchar(1) NULL,
    FOLLOWUPMETHOD varchar(1) NULL,
    FOLLOWUPTYPE varchar(1) NULL,
    FOLLOWUPTOPIC int NULL,
    HIGHRISK varchar(1) NULL,
    TERMINATED varchar(1) NULL,
    TERMINATEDDATE datetime NULL,
    WICSTATUS varchar(1) NULL,
    MEDICAID varchar(1) NULL,
    SSN varchar(9) NULL,
    CATEGORICALINELIGIBILITYDATE datetime NULL,
    ONPREMISESDTTM datetime NULL,
    WAITLISTBEGINDATE datetime NULL,
    WAITLISTENDDATE datetime NULL,
    WAITLISTNOTICEQUEUED varchar(1) NULL,
    REINSTATENOTICEQUEUED varchar(1) NULL,
    TRANSFERPENDING varchar(1) NULL,
    VOCDOCUMENT varchar(1) NULL,
    VALIDCERTIFICATION varchar(1) NULL,
    CERTSTARTDATE datetime NULL,
    CERTIFICATIONDUEDATE datetime NULL,
    NPNOTICEPRINTED varchar(1) NULL,
    STATEFMELIGIBILITY varchar(1) NULL,
    QUEUEDINELIGIBILITYDATE datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    UPDATERECORD varchar(1) NULL,
    LASTFMCHECKLDTU datetime NULL,
    LASTCHECKLDTU datetime NULL,
    QUEUEDINELIGIBILITYNOTICE varchar(1) NULL,
    PRINTVOTERFORM varchar(1) NULL,
    CERTIFICATIONID int NULL,
    PENDINGCERTIFICATIONID int NULL,
    FIXEDLOCATIONID int NULL,
    TRIBE varchar(2) NULL,
    USERID varchar(20) NULL,
    PRESCREENINGCOMMENTS varchar(200) NULL,
    EXTERNALID varchar(30) NULL,
    FOODPACKAGEIIIVERIFIEDDATE datetime NULL,
    RESIDENCYVERIFIEDDATE datetime NULL,
    MEDICAIDID varchar(16) NULL,
    MedicalClinicID int NULL,
    MedicalProviderID int NULL,
    PENDINGPROOFBENEFITISSUED varchar(1) NULL,
    FOSTERPARENTS varchar(1) NULL,
    BatchIssuance varchar(1) NULL,
    PRIMARY KEY (STATEWICID)
);

-- V_MEDICAID_ADJUNCTIVE_ITEMS: Mapping/MedicaidAdjunctiveListItemMapping.vb; per clinic and month of the certification's start
-- (yyyyMM), the certified participants (MEMBER) by category (children by whole years of age at the start) and, of them,
-- those on Medicaid (MEDICAID = 'Y').
CREATE VIEW V_MEDICAID_ADJUNCTIVE_ITEMS AS
SELECT m.AGENCYID AS AgencyId, m.SERVICESITEID AS ServiceSiteId,
       SUM(CASE WHEN m.WICSTATUS = 'I' THEN 1 ELSE 0 END) AS CountInfant,
       SUM(CASE WHEN m.WICSTATUS = 'C' AND CAST((strftime('%Y%m%d', m.CERTSTARTDATE) - strftime('%Y%m%d', m.DATEOFBIRTH)) / 10000 AS int) = 1 THEN 1 ELSE 0 END) AS Child12Cnt,
       SUM(CASE WHEN m.WICSTATUS = 'C' AND CAST((strftime('%Y%m%d', m.CERTSTARTDATE) - strftime('%Y%m%d', m.DATEOFBIRTH)) / 10000 AS int) = 2 THEN 1 ELSE 0 END) AS Child23Cnt,
       SUM(CASE WHEN m.WICSTATUS = 'C' AND CAST((strftime('%Y%m%d', m.CERTSTARTDATE) - strftime('%Y%m%d', m.DATEOFBIRTH)) / 10000 AS int) = 3 THEN 1 ELSE 0 END) AS Child34Cnt,
       SUM(CASE WHEN m.WICSTATUS = 'C' AND CAST((strftime('%Y%m%d', m.CERTSTARTDATE) - strftime('%Y%m%d', m.DATEOFBIRTH)) / 10000 AS int) = 4 THEN 1 ELSE 0 END) AS Child45Cnt,
       SUM(CASE WHEN m.WICSTATUS = 'P' THEN 1 ELSE 0 END) AS PregnantCnt,
       SUM(CASE WHEN m.WICSTATUS = 'B' THEN 1 ELSE 0 END) AS BreastFedCnt,
       SUM(CASE WHEN m.WICSTATUS = 'N' THEN 1 ELSE 0 END) AS NonBreastFedCnt,
       SUM(CASE WHEN m.WICSTATUS = 'I' AND m.MEDICAID = 'Y' THEN 1 ELSE 0 END) AS MedInfantCnt,
       SUM(CASE WHEN m.WICSTATUS = 'C' AND CAST((strftime('%Y%m%d', m.CERTSTARTDATE) - strftime('%Y%m%d', m.DATEOFBIRTH)) / 10000 AS int) = 1 AND m.MEDICAID = 'Y' THEN 1 ELSE 0 END) AS MedChild12Cnt,
       SUM(CASE WHEN m.WICSTATUS = 'C' AND CAST((strftime('%Y%m%d', m.CERTSTARTDATE) - strftime('%Y%m%d', m.DATEOFBIRTH)) / 10000 AS int) = 2 AND m.MEDICAID = 'Y' THEN 1 ELSE 0 END) AS MedChild23Cnt,
       SUM(CASE WHEN m.WICSTATUS = 'C' AND CAST((strftime('%Y%m%d', m.CERTSTARTDATE) - strftime('%Y%m%d', m.DATEOFBIRTH)) / 10000 AS int) = 3 AND m.MEDICAID = 'Y' THEN 1 ELSE 0 END) AS MedChild34Cnt,
       SUM(CASE WHEN m.WICSTATUS = 'C' AND CAST((strftime('%Y%m%d', m.CERTSTARTDATE) - strftime('%Y%m%d', m.DATEOFBIRTH)) / 10000 AS int) = 4 AND m.MEDICAID = 'Y' THEN 1 ELSE 0 END) AS MedChild45Cnt,
       SUM(CASE WHEN m.WICSTATUS = 'P' AND m.MEDICAID = 'Y' THEN 1 ELSE 0 END) AS MedPregnantCnt,
       SUM(CASE WHEN m.WICSTATUS = 'B' AND m.MEDICAID = 'Y' THEN 1 ELSE 0 END) AS MedBreastfedCnt,
       SUM(CASE WHEN m.WICSTATUS = 'N' AND m.MEDICAID = 'Y' THEN 1 ELSE 0 END) AS MedNonBreastfedCnt,
       strftime('%Y%m', m.CERTSTARTDATE) AS CertEffectiveDateCYM
FROM MEMBER m
WHERE m.CERTSTARTDATE IS NOT NULL
GROUP BY m.AGENCYID, m.SERVICESITEID, strftime('%Y%m', m.CERTSTARTDATE);

-- MILKSUBSTITUTIONTYPE: Mapping/MilkSubstitutionTypeMapping.vb
CREATE TABLE MILKSUBSTITUTIONTYPE (
    MILKSUBSTITUTIONTYPE varchar(2) NOT NULL,
    DESCRIPTION varchar(60) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    QtsConversionFactor decimal(18,2) NULL,
    PRIMARY KEY (MILKSUBSTITUTIONTYPE)
);

-- PEERGROUPFOODINSTTYPEPRICE: Mapping/PeerGroupFoodInstrumentPriceItemMapping.vb, 059_WICVendor/src/Mapping/PeerGroupFoodInstrumentPriceItemMapping.vb
CREATE TABLE PEERGROUPFOODINSTTYPEPRICE (
    FOODINSTRUMENTTYPE varchar(5) NOT NULL,
    PEERGROUP int NOT NULL,
    AVGPRICE decimal(18,2) NULL,
    PRICE decimal(18,2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    EFFECTIVEPRICEDATE datetime NULL,
    PRIMARY KEY (FOODINSTRUMENTTYPE, PEERGROUP)
);

-- PEERGROUPFOODINSTTYPEPRICEHIST: the month's copy of PEERGROUPFOODINSTTYPEPRICE, as 041 BatchProcessManager.ProcessPeerGroupFoodInstTypePriceHistory inserts it
CREATE TABLE PEERGROUPFOODINSTTYPEPRICEHIST (
    PRICECYM varchar(6) NOT NULL,
    FOODINSTRUMENTTYPE varchar(5) NOT NULL,
    PEERGROUP int NOT NULL,
    AVGPRICE decimal(18,2) NULL,
    PRICE decimal(18,2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (PRICECYM, FOODINSTRUMENTTYPE, PEERGROUP)
);

-- PEERGROUPFOODITEM: Mapping/PeerGroupFoodItemMapping.vb, 059_WICVendor/src/Mapping/PeerGroupFoodItemMapping.vb
CREATE TABLE PEERGROUPFOODITEM (
    PEERGROUP int NOT NULL,
    DISTRIBUTIONITEMID int NOT NULL,
    AVERAGEPRICE decimal(18,2) NULL,
    OVERRIDEPRICE decimal(18,2) NULL,
    MAXPRICE decimal(18,2) NULL,
    FOODBASKET varchar(1) NULL,
    FOODBASKETQTY int NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (PEERGROUP, DISTRIBUTIONITEMID)
);

-- POSTPARTUMINFANT: Mapping/PostPartumInfantMapping.vb, 055_WICParticipant/src/Mapping/PostPartumInfantMapping.vb
CREATE TABLE POSTPARTUMINFANT (
    POSTPARTUMID int NOT NULL,
    INFANTNUMBER int NOT NULL,
    BFVERIFIEDDATE datetime NULL,
    SUPPFEEDBEGANDATE datetime NULL,
    GENDER varchar(1) NULL,
    STATUSPPVISIT varchar(1) NULL,
    WEIGHTPOUNDS int NULL,
    WEIGHTOUNCES int NULL,
    LENGTHINCHES int NULL,
    LENGTHEIGHTHS int NULL,
    EVERBREASTFED varchar(1) NULL,
    CURRENTLYBREASTFED varchar(1) NULL,
    AMOUNTBREASTFEEDING varchar(1) NULL,
    BREASTFEEDINGEND datetime NULL,
    BREASTFEEDINGBEGAN datetime NULL,
    AGEINTROFORMULA varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    UPDATERECORD varchar(1) NULL,
    STATEWICID varchar(8) NULL,
    FOSTERCAREINFANT varchar(1) NULL,
    PRIMARY KEY (POSTPARTUMID, INFANTNUMBER)
);

-- RiskFactorAssociation: Mapping/RiskFactorAssociationMapping.vb
CREATE TABLE RiskFactorAssociation (
    FoodItemID int NOT NULL,
    RiskFactorID varchar(6) NOT NULL,
    WICSTATUS varchar(1) NOT NULL,
    AGECATEGORYID varchar(1) NOT NULL,
    BREASTFEEDINGAMOUNT varchar(1) NOT NULL,
    Multiples varchar(1) NOT NULL,
    RiskFactorAssociationRule varchar(25) NOT NULL,
    InitialQty decimal(18,2) NULL,
    MinQty decimal(18,2) NULL,
    MaxQty decimal(18,2) NULL,
    MaxRX decimal(18,2) NULL,
    MaxFPIII decimal(18,2) NULL,
    MaxQtyOnCheck decimal(18,2) NULL,
    IncrementQty decimal(18,2) NULL,
    RetailPkgQty decimal(18,2) NULL,
    Distribution varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FoodItemID, RiskFactorID, WICSTATUS, AGECATEGORYID, BREASTFEEDINGAMOUNT, Multiples, RiskFactorAssociationRule)
);

-- ServiceSiteRedemptionLog: Mapping/ServiceSiteRedemptionMapping.vb
CREATE TABLE ServiceSiteRedemptionLog (
    Id int NOT NULL,
    HouseholdId int NULL,
    StateWicId varchar(255) NULL,
    FoodInstrumentId int NULL,
    FoodInstrumentSetId int NULL,
    DistributionItemId int NULL,
    FoodItemId int NULL,
    FoodItemCategory varchar(2) NULL,
    FoodItemSubcategory varchar(3) NULL,
    Description varchar(255) NULL,
    UPC varchar(20) NULL,
    UPCPackageSizeUnits decimal(18,2) NULL,
    Quantity decimal(18,2) NULL,
    ClaimAmount decimal(18,2) NULL,
    PaidAmount decimal(18,2) NULL,
    TransactionTypeId int NULL,
    Note varchar(255) NULL,
    AgencyId varchar(3) NULL,
    ServiceSiteId varchar(3) NULL,
    IssuanceNumber int NULL,
    FoodInstrumentItemRedeemedId int NULL,
    FoodInstrumentItemRedeemed_AggregatedId int NULL,
    CreateUserId varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserId varchar(20) NULL,
    ModifyDtTm datetime NULL,
    PRIMARY KEY (Id)
);

-- V_DIRECTSHIPMENT_ORDER_NOTIFICATIONS (a view in the product; a table here): Mapping/BaseMappings.vb, 055_WICParticipant/src/Mapping/DirectShipmentNotificationItemMapping.vb
CREATE TABLE V_DIRECTSHIPMENT_ORDER_NOTIFICATIONS (
    StateWicID varchar(8) NULL,
    IssuedDate datetime NULL,
    DeliverySystemType varchar(1) NULL,
    ParticipantFirstName varchar(20) NULL,
    ParticipantMiddleName varchar(1) NULL,
    ParticipantLastName varchar(25) NULL,
    ParticipantPhone varchar(10) NULL,
    ShipToAddress varchar(50) NULL,
    ShipToAddress2 varchar(50) NULL,
    ShipToCity varchar(30) NULL,
    ShipToStateCD varchar(2) NULL,
    ShipToZIPCode varchar(10) NULL,
    SerialNumber varchar(8) NULL,
    ItemID varchar(11) NULL,
    ItemDescription varchar(60) NULL,
    ItemQuantity varchar(50) NULL,
    PrintOrder varchar(1) NULL,
    PrintReceipt varchar(1) NULL
);

-- v_DirectShippedItems: Mapping/BaseMappings.vb DirectShippedItemMapping (050 FoodInstrumentsManager
-- SearchDirectShippedItems: the Participant List's Manage Direct Shipment, 009 frmDirectShipmentItemRedemption). A view:
-- each item of a food instrument issued for direct shipment (DELIVERYSYSTEMTYPE 'S'), with its participant, her
-- household, the set's issue and first-use dates, what was paid for it and when, and the issuing agency and site.
CREATE VIEW v_DirectShippedItems AS
SELECT fi.FOODINSTRUMENTID AS FOODINSTRUMENTID, s.STATEWICID AS STATEWICID, m.HOUSEHOLDID AS HOUSEHOLDID,
       m.LASTNAME AS LASTNAME, m.FIRSTNAME AS FIRSTNAME, m.MIDDLEINITIAL AS MIDDLEINITIAL, fi.SERIALNO AS SERIALNO,
       s.FIRSTUSEDATE AS FirstUseDate, fi.PAIDAMT AS PAIDAMT, fi.PAIDDATE AS PAIDDATE, s.ISSUEDDATE AS ISSUEDDATE,
       i.ITEMQUANTITY AS ITEMQUANTITY, d.DESCRIPTION AS DESCRIPTION, i.DISTRIBUTIONITEMID AS DistributionItemID,
       s.AGENCYID AS AgencyId, a.NAME AS AgencyName, s.SERVICESITEID AS ServiceSiteId, fi.SERIALNO AS SerialNo,
       fi.VOIDREASON AS VoidCode
FROM FOODINSTRUMENT fi
JOIN FOODINSTRUMENTSET s ON s.FOODINSTRUMENTSETID = fi.FOODINSTRUMENTSETID
JOIN FOODINSTRUMENTITEM i ON i.FOODINSTRUMENTID = fi.FOODINSTRUMENTID
LEFT JOIN FOODDISTRIBUTIONITEM d ON d.DISTRIBUTIONITEMID = i.DISTRIBUTIONITEMID
LEFT JOIN MEMBER m ON m.STATEWICID = s.STATEWICID
LEFT JOIN AGENCY a ON a.AGENCYID = s.AGENCYID
WHERE fi.DELIVERYSYSTEMTYPE = 'S';

-- V_FISET_HISTORY: Mapping/FISetHistoryItemMapping.vb (FoodInstrumentsManager.GetFISetHistory by WIC ID; 030
-- frmBatchIssueHistoryDetail's Details, the participant's benefit history). In the product a view: each benefit set.
CREATE VIEW V_FISET_HISTORY AS
SELECT s.FOODINSTRUMENTSETID, s.STATEWICID, s.PARTICIPATIONDATE, s.ISSUEDDATE, s.PRINTEDFDTU, s.FIRSTUSEDATE, s.LASTUSEDATE,
       s.CycleAdjust, s.Added, s.Replacement, s.PACKAGESIZE, s.WICSTATUS, s.AGENCYID, s.SERVICESITEID, s.MAILED
FROM FOODINSTRUMENTSET s;

-- V_FI_HISTORY: Mapping/FIHistoryItemMapping.vb (FoodInstrumentsManager.GetFIHistory by WIC ID). In the product a view:
-- each benefit of a member's sets, its void reason as the VOIDREASON dictionary's description, direct shipped when
-- its delivery system is 'S' (as v_DirectShippedItems), its signature from FOODINSTRUMENTESIGN; no table here
-- records a shopping list.
CREATE VIEW V_FI_HISTORY AS
SELECT fi.FOODINSTRUMENTID, fi.FOODINSTRUMENTSETID, s.STATEWICID, fi.SERIALNO, fi.Reprint, fi.PAIDDATE, fi.PAIDAMT,
       fi.VOIDEDDATE, fi.REPORTEDLOSTDATE, fi.REPORTEDSTOLENDATE, fi.CREATEUSERID, fi.STAFFIDVOIDSTOLEN,
       r.DESCRIPTION AS VoidReason, CASE WHEN fi.DELIVERYSYSTEMTYPE = 'S' THEN 'Y' ELSE 'N' END AS DirectShip,
       'N' AS HasShoppingList, e.CSIGNATURE AS CSignature, fi.EXPIRATIONDATE
FROM FOODINSTRUMENT fi
JOIN FOODINSTRUMENTSET s ON s.FOODINSTRUMENTSETID = fi.FOODINSTRUMENTSETID
LEFT JOIN REFERENCEDICTIONARY r ON r.CATEGORY = 'VOIDREASON' AND r.EXTERNALID = fi.VOIDREASON
LEFT JOIN FOODINSTRUMENTESIGN e ON e.FOODINSTRUMENTESIGNID = fi.FOODINSTRUMENTESIGNID;

-- V_FI_TYPE_REFERENCE_BY_QUANTITY, V_FI_TYPE_REFERENCE_BY_TYPE: the query texts of the FI Type Reference reports (050
-- FoodInstrumentsManager.GetFITypeReferenceByType fills {ParticipationDate}, CCYYMM): each food instrument type issued
-- (its type given) in the participation month, how many instruments of it, and a row for each distribution item and
-- quantity it held, the rows of a type together, by the most issued type first or by type.
CREATE VIEW V_FI_TYPE_REFERENCE_BY_QUANTITY AS
SELECT 'SELECT t.FoodInstrumentType, t.FoodInstrumentCount, d.DistributionItemId, d.Quantity
FROM (SELECT f.FOODINSTRUMENTTYPE AS FoodInstrumentType, COUNT(*) AS FoodInstrumentCount
       FROM FOODINSTRUMENT f JOIN FOODINSTRUMENTSET s ON s.FOODINSTRUMENTSETID = f.FOODINSTRUMENTSETID
       WHERE CAST(s.PARTICIPATIONDATE AS varchar(6)) = ''{ParticipationDate}'' AND f.FOODINSTRUMENTTYPE IS NOT NULL GROUP BY f.FOODINSTRUMENTTYPE) t
LEFT JOIN (SELECT DISTINCT f.FOODINSTRUMENTTYPE, i.DISTRIBUTIONITEMID AS DistributionItemId, CAST(i.ITEMQUANTITY AS int) AS Quantity
       FROM FOODINSTRUMENT f JOIN FOODINSTRUMENTSET s ON s.FOODINSTRUMENTSETID = f.FOODINSTRUMENTSETID
       JOIN FOODINSTRUMENTITEM i ON i.FOODINSTRUMENTID = f.FOODINSTRUMENTID
       WHERE CAST(s.PARTICIPATIONDATE AS varchar(6)) = ''{ParticipationDate}'' AND f.FOODINSTRUMENTTYPE IS NOT NULL) d ON d.FOODINSTRUMENTTYPE = t.FoodInstrumentType
ORDER BY t.FoodInstrumentCount DESC, t.FoodInstrumentType, d.DistributionItemId' AS SQLText;

CREATE VIEW V_FI_TYPE_REFERENCE_BY_TYPE AS
SELECT 'SELECT t.FoodInstrumentType, t.FoodInstrumentCount, d.DistributionItemId, d.Quantity
FROM (SELECT f.FOODINSTRUMENTTYPE AS FoodInstrumentType, COUNT(*) AS FoodInstrumentCount
       FROM FOODINSTRUMENT f JOIN FOODINSTRUMENTSET s ON s.FOODINSTRUMENTSETID = f.FOODINSTRUMENTSETID
       WHERE CAST(s.PARTICIPATIONDATE AS varchar(6)) = ''{ParticipationDate}'' AND f.FOODINSTRUMENTTYPE IS NOT NULL GROUP BY f.FOODINSTRUMENTTYPE) t
LEFT JOIN (SELECT DISTINCT f.FOODINSTRUMENTTYPE, i.DISTRIBUTIONITEMID AS DistributionItemId, CAST(i.ITEMQUANTITY AS int) AS Quantity
       FROM FOODINSTRUMENT f JOIN FOODINSTRUMENTSET s ON s.FOODINSTRUMENTSETID = f.FOODINSTRUMENTSETID
       JOIN FOODINSTRUMENTITEM i ON i.FOODINSTRUMENTID = f.FOODINSTRUMENTID
       WHERE CAST(s.PARTICIPATIONDATE AS varchar(6)) = ''{ParticipationDate}'' AND f.FOODINSTRUMENTTYPE IS NOT NULL) d ON d.FOODINSTRUMENTTYPE = t.FoodInstrumentType
ORDER BY t.FoodInstrumentType, d.DistributionItemId' AS SQLText;

-- V_FOODCATEGORY: Mapping/FoodCategoryListItemMapping.vb (FoodInstrumentsManager.GetFoodCategoryListItems; 066
-- frmUpdateFoodPackageItem offers those of the package's WIC status that are active). In the product a view: each
-- food item for each WIC status whose base food category limits (BaseFoodCategoryLimits) hold its base category,
-- described by its category and its own description (30 + 3 + 60 characters), active as the food item is.
CREATE VIEW V_FOODCATEGORY AS
SELECT DISTINCT f.FOODITEMID, f.BASEFOODCATEGORYID, b.DESCRIPTION || ' - ' || f.DESCRIPTION AS DESCRIPTION, l.WICSTATUS, f.ACTIVE
FROM FOODITEM f
JOIN BASEFOODCATEGORY b ON b.BASEFOODCATEGORYID = f.BASEFOODCATEGORYID
JOIN BaseFoodCategoryLimits l ON l.BASEFOODCATEGORYID = f.BASEFOODCATEGORYID;

-- V_FoodInstrumentItemIssuances (a view in the product; a table here): Mapping/FoodInstrumentItemIssuanceMapping.vb
CREATE TABLE V_FoodInstrumentItemIssuances (
    FOODINSTRUMENTID int NOT NULL,
    DISTRIBUTIONITEMID int NOT NULL,
    ITEMQUANTITY int NULL,
    FOODITEMID int NULL,
    DESCRIPTION varchar(60) NULL,
    LINKAGETYPE varchar(1) NULL,
    LINKEDDISTRIBUTIONID int NULL,
    PRIMARY KEY (FOODINSTRUMENTID, DISTRIBUTIONITEMID)
);

-- V_FOODINSTRUMENTPRINTS: Mapping/FoodInstrumentPrintListItemMapping.vb (050 FoodInstrumentsManager.GetFoodInstrumentPrints:
-- the benefits the folder's VOC document (011 frmVOCDocument) lists). A view: each benefit set of a member, its first and
-- last use dates and the number of its food instruments.
CREATE VIEW V_FOODINSTRUMENTPRINTS AS
SELECT s.STATEWICID AS StatewicId, s.FIRSTUSEDATE AS FirstUseDate, s.LASTUSEDATE AS LastUseDate,
       (SELECT COUNT(*) FROM FOODINSTRUMENT fi WHERE fi.FOODINSTRUMENTSETID = s.FOODINSTRUMENTSETID) AS FICount
FROM FOODINSTRUMENTSET s;

-- V_FOODINSTRUMENTS_IN_BATCH: Mapping/FoodInstrumentBatchListItemMapping.vb (050 FoodInstrumentsManager.GetFoodInstrumentsInBatch:
-- the benefits 030 frmBatchIssueVoid voids and frmBatchIssueOptionsReprint reprints). A row per benefit a batch issued
-- (BatchIssueDetail's sets), with its member's household and its void, loss, theft and payment dates.
CREATE VIEW V_FOODINSTRUMENTS_IN_BATCH AS
SELECT d.BatchIssueID, d.FoodInstrumentSetID AS FoodInstrumentSetId, fi.FOODINSTRUMENTID, s.STATEWICID, m.HOUSEHOLDID AS HouseholdId,
       fi.SERIALNO, s.LASTUSEDATE, s.ISSUEDDATE, fi.VOIDEDDATE AS VoidedDate, fi.REPORTEDSTOLENDATE AS ReportedStolenDate,
       fi.REPORTEDLOSTDATE AS ReportedLostDate, fi.PAIDDATE AS PaidDate, fi.DELIVERYSYSTEMTYPE, fi.VOIDREASON, d.AddedDttm
FROM BatchIssueDetail d
INNER JOIN FOODINSTRUMENTSET s ON s.FOODINSTRUMENTSETID = d.FoodInstrumentSetID
INNER JOIN FOODINSTRUMENT fi ON fi.FOODINSTRUMENTSETID = s.FOODINSTRUMENTSETID
LEFT JOIN MEMBER m ON m.STATEWICID = s.STATEWICID;

-- V_FOODINSTRUMENTTYPE_FOODITEMS: Mapping/FoodInstrumentTypeFoodItemMapping.vb (059 VendorManager
-- GetFoodInstrumentTypeFoodItemsSet: V11's FI types tree). A view: each item of a food instrument type
-- (FOODINSTRUMENTTYPEITEM) once for each WIC category the type is for (FOODINSTRUMENTTYPEWICSTATUS).
CREATE VIEW V_FOODINSTRUMENTTYPE_FOODITEMS AS
SELECT i.FOODINSTRUMENTTYPE, CAST(i.DISTRIBUTIONITEMID AS decimal(18,2)) AS DISTRIBUTIONITEMID,
       CAST(i.QUANTITY AS decimal(18,2)) AS QUANTITY, w.WICSTATUS
FROM FOODINSTRUMENTTYPEITEM i
JOIN FOODINSTRUMENTTYPEWICSTATUS w ON w.FOODINSTRUMENTTYPE = i.FOODINSTRUMENTTYPE;

-- V_FOODINSTRUMENT_FISCAL_REDEMPTIONS (a view in the product; a table here): Mapping/FoodInstrumentFiscalRedemptionMapping.vb
CREATE TABLE V_FOODINSTRUMENT_FISCAL_REDEMPTIONS (
    FiscalYear int NULL,
    FiscalQuarter int NULL,
    FiscalMonth int NULL,
    GranteeId varchar(11) NULL,
    GranteeName varchar(50) NULL,
    AgencyId varchar(3) NULL,
    AgencyName varchar(50) NULL,
    ServiceSiteId varchar(3) NULL,
    ServiceSiteName varchar(50) NULL,
    StateWicId varchar(8) NULL,
    SerialNumber varchar(8) NULL,
    PaidDate datetime NULL,
    PaidAmount decimal(18,2) NULL,
    WicStatus varchar(1) NULL,
    WicStatusDescription varchar(20) NULL,
    Priority varchar(1) NULL,
    ParticipationDate varchar(6) NULL,
    FirstDateToUse datetime NULL,
    LastDateToUse datetime NULL
);

-- V_FOODINSTRUMENT_REJECTION_INFO: Mapping/FIRejectionItemMapping.vb (FoodInstrumentsManager.GetFoodInstrumentRejectionInfo,
-- the disposition detail's Reject Info by serial number). In the product a view: each rejection of a food instrument
-- (FOODINSTRUMENTREJECTION, as the bank's paid file saves it: its reject date and code) with the instrument's serial
-- number and the reason's text (dictionary REJECTREASON).
CREATE VIEW V_FOODINSTRUMENT_REJECTION_INFO AS
SELECT f.SERIALNO AS SerialNo, r.REJECTIONCODE AS RejectionCode, r.REJECTIONDATE AS RejectionDate,
       d.DESCRIPTION AS RejectionDescription
FROM FOODINSTRUMENTREJECTION r
JOIN FOODINSTRUMENT f ON f.FOODINSTRUMENTID = r.FOODINSTRUMENTID
LEFT JOIN REFERENCEDICTIONARY d ON d.CATEGORY = 'REJECTREASON' AND d.EXTERNALID = r.REJECTIONCODE;

-- V_FOOD_INSTRUMENT_ITEMS: Mapping/FIDetailListItemMapping.vb; one row per item of a food instrument, with the
-- instrument's serial number and the food item's description (the ids as decimals, as the mapping reads them).
CREATE VIEW V_FOOD_INSTRUMENT_ITEMS AS
SELECT fi.SERIALNO AS SerialNo, CAST(i.FOODINSTRUMENTID AS decimal(18,0)) AS FoodInstrumentId, i.ITEMQUANTITY AS ItemQuantity,
       CAST(i.FOODITEMID AS decimal(18,0)) AS FoodItemId, f.DESCRIPTION AS Description
FROM FOODINSTRUMENTITEM i
JOIN FOODINSTRUMENT fi ON fi.FOODINSTRUMENTID = i.FOODINSTRUMENTID
LEFT JOIN FOODITEM f ON f.FOODITEMID = i.FOODITEMID;

-- V_FORMULAITEM: Mapping/FormulaItemMapping.vb (050 FoodInstrumentsManager.GetFormulaItems: the formula picker of a
-- food prescription, 009 frmFoodPrescriptionSelectFormula). A view: each formula of a food item (FOODITEMFORMULA, as
-- U1's food item wizard saves it) with the food item's description, category, dates and order (FOODITEM).
CREATE VIEW V_FORMULAITEM AS
SELECT f.FOODITEMID, ff.FOODITEMFORMULAID, ff.CLASSIFICATION AS CLASSIFICATIONCODE, f.DESCRIPTION, f.ACTIVE, ff.FORMULATYPE,
       ff.FORMULATIONBASE, ff.SOURCECD, f.BASEFOODCATEGORYID, f.EFFECTIVEDATE, f.EXPIRATIONDATE, f.SortOrder
FROM FOODITEMFORMULA ff
JOIN FOODITEM f ON f.FOODITEMID = ff.FOODITEMID;

-- V_ITEMS_PAID_WITHOUT_ISSUANCE: the List of Items Paid without Issuance report's rows (050 FoodInstrumentsManager
-- .GetListOfPaidItemsWithoutIssuance, by PaidDate): the food instruments paid that no benefit set issued (no
-- FOODINSTRUMENTSET of theirs), as uspGetPaidWithoutIssuanceData lists them.
CREATE VIEW V_ITEMS_PAID_WITHOUT_ISSUANCE AS
SELECT f.SERIALNO AS SerialNo, f.PAIDDATE AS PaidDate, f.PAIDAMT AS PaidAmount
FROM FOODINSTRUMENT f
WHERE f.PAIDDATE IS NOT NULL
  AND NOT EXISTS (SELECT 1 FROM FOODINSTRUMENTSET s WHERE s.FOODINSTRUMENTSETID = f.FOODINSTRUMENTSETID);

-- V_SpeicalFormulaRxExpirationListItems (a view in the product; a table here): Mapping/SpecialFormulaRxExpirationListItemMapping.vb
CREATE TABLE V_SpeicalFormulaRxExpirationListItems (
    STATEWICID varchar(8) NULL,
    AgencyId varchar(3) NULL,
    AgencyName varchar(50) NULL,
    ServiceSiteId varchar(3) NULL,
    ServiceSiteName varchar(50) NULL,
    PrescriptionEndDate datetime NULL,
    ParticipantName varchar(48) NULL,
    Description varchar(60) NULL
);

-- V_STOLEN_LOST_VOIDED_CASHED_EXCEPTIONS: the query text of the Voided/Stolen/Lost and Cashed Exceptions report (050
-- FoodInstrumentsManager.GetCashedExceptionsListItems fills SelectedStartDate and SelectedEndDate, the month's first and
-- last day): the instruments paid that were voided (VoidStolenFlag 1) or reported stolen or lost (2), where the payment
-- or the void / report falls in the month and the other by its end, with the void reason's description.
CREATE VIEW V_STOLEN_LOST_VOIDED_CASHED_EXCEPTIONS AS
SELECT 'SELECT s.AGENCYID AS AgencyId, a.NAME AS AgencyName, s.SERVICESITEID AS ServiceSiteId, f.SERIALNO AS SerialNo,
 f.VOIDREASON AS VoidCode, s.STATEWICID AS StateWicId, f.FOODINSTRUMENTTYPE AS FoodInstrumentType, f.PAIDAMT AS PaidAmt,
 f.PAIDDATE AS PaidDate, f.VOIDEDDATE AS VoidDate, ISNULL(f.REPORTEDSTOLENDATE, f.REPORTEDLOSTDATE) AS ReportedStolenDate,
 f.STAFFIDVOIDSTOLEN AS StaffID, ISNULL(f.PROGRAMCODE, '''') AS ProgramCode, r.DESCRIPTION AS VoidedReason,
 CASE WHEN f.VOIDEDDATE IS NOT NULL THEN 1 ELSE 2 END AS VoidStolenFlag
FROM FOODINSTRUMENT f
JOIN FOODINSTRUMENTSET s ON s.FOODINSTRUMENTSETID = f.FOODINSTRUMENTSETID
LEFT JOIN AGENCY a ON a.AGENCYID = s.AGENCYID
LEFT JOIN REFERENCEDICTIONARY r ON r.CATEGORY = ''VOIDREASON'' AND r.EXTERNALID = f.VOIDREASON
WHERE f.PAIDDATE IS NOT NULL AND f.PAIDDATE < DATEADD(day, 1, ''SelectedEndDate'')
  AND ISNULL(f.VOIDEDDATE, ISNULL(f.REPORTEDSTOLENDATE, f.REPORTEDLOSTDATE)) < DATEADD(day, 1, ''SelectedEndDate'')
  AND (f.PAIDDATE >= ''SelectedStartDate'' OR ISNULL(f.VOIDEDDATE, ISNULL(f.REPORTEDSTOLENDATE, f.REPORTEDLOSTDATE)) >= ''SelectedStartDate'')
ORDER BY s.AGENCYID, s.SERVICESITEID, f.SERIALNO' AS SQLTEXT;

-- V_VOIDED_FOODINSTRUMENTS: the voided instruments (050 FoodInstrumentsManager.GetVoidedFoodInstruments filters the
-- void date to the month and, by clinic, the agency): the set's agency and the void reason's description (its code
-- where the dictionary has none).
CREATE VIEW V_VOIDED_FOODINSTRUMENTS AS
SELECT s.AGENCYID AS AgencyId, a.NAME AS AgencyName, COALESCE(r.DESCRIPTION, f.VOIDREASON) AS VoidedReasonCode,
       f.VOIDEDDATE AS VoidedDate
FROM FOODINSTRUMENT f
JOIN FOODINSTRUMENTSET s ON s.FOODINSTRUMENTSETID = f.FOODINSTRUMENTSETID
JOIN AGENCY a ON a.AGENCYID = s.AGENCYID
LEFT JOIN REFERENCEDICTIONARY r ON r.CATEGORY = 'VOIDREASON' AND r.EXTERNALID = f.VOIDREASON
WHERE f.VOIDEDDATE IS NOT NULL;

-- ======== 051_WIC

-- CUSTOMER: WIC/Inventory/Mapping/CustomerMapping.vb
CREATE TABLE CUSTOMER (
    CUSTOMERID int NOT NULL,
    TYPE varchar(2) NULL,
    STATEWICID varchar(8) NULL,
    BFCOUNSELORID int NULL,
    NONWICWOMANID int NULL,
    MODIFYUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    CREATEUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (CUSTOMERID)
);

-- EXTERNALVENDOR: WIC/Inventory/Mapping/ExternalVendorMapping.vb
CREATE TABLE EXTERNALVENDOR (
    EXTERNALVENDORID int NOT NULL,
    NAME varchar(120) NULL,
    TYPE varchar(2) NULL,
    MAILINGADDRESS1 varchar(50) NULL,
    MAILINGADDRESS2 varchar(50) NULL,
    MAILINGCITY varchar(30) NULL,
    MAILINGSTATECD varchar(2) NULL,
    MAILINGZIPCODE varchar(9) NULL,
    TELEPHONE varchar(10) NULL,
    CONTACTNAME varchar(50) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (EXTERNALVENDORID)
);

-- INVENTORYISSUED: WIC/Inventory/Mapping/InventoryIssuedMapping.vb
CREATE TABLE INVENTORYISSUED (
    INVENTORYISSUEDID int NOT NULL,
    INVENTORYID int NULL,
    INVENTORYITEMID int NULL,
    CUSTOMERID int NULL,
    INVENTORYISSUEDESIGNID int NULL,
    RETURNEDITEMID int NULL,
    ISSUEDDATE datetime NULL,
    QUANTITY int NULL,
    RETURNEDDATE datetime NULL,
    RETURNEDREASONCD varchar(2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (INVENTORYISSUEDID)
);

-- INVENTORYISSUEDESIGN: WIC/Inventory/Mapping/InventoryIssuedEsignMapping.vb
CREATE TABLE INVENTORYISSUEDESIGN (
    INVENTORYISSUEDESIGNID int NOT NULL,
    SIGNEDDTTM datetime NULL,
    CSIGNATURE text NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (INVENTORYISSUEDESIGNID)
);

-- INVENTORYITEM: WIC/Inventory/Mapping/InventoryItemMapping.vb
CREATE TABLE INVENTORYITEM (
    INVENTORYITEMID int NOT NULL,
    INVENTORYID int NULL,
    SERIALNBR varchar(20) NULL,
    INVENTORYLOCATIONID int NULL,
    STATUS varchar(2) NULL,
    STATUSDATE datetime NULL,
    CONSIGNEDDATE datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    LOANEDLOCATION varchar(80) NULL,
    PRIMARY KEY (INVENTORYITEMID)
);

-- INVENTORYITEMHISTORY: WIC/Inventory/Mapping/InventoryItemHistoryMapping.vb
CREATE TABLE INVENTORYITEMHISTORY (
    INVENTORYITEMHISTORYID int NOT NULL,
    INVENTORYITEMID int NULL,
    INVENTORYID int NULL,
    PRODUCTID int NULL,
    INVENTORYLOCATIONID int NULL,
    SERIALNBR varchar(20) NULL,
    STATUS varchar(1) NULL,
    STATUSDATE datetime NULL,
    CONSIGNEDDATE datetime NULL,
    LOANEDLOCATION varchar(80) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (INVENTORYITEMHISTORYID)
);

-- INVENTORYLOCATION: WIC/Inventory/Mapping/InventoryLocationMapping.vb
CREATE TABLE INVENTORYLOCATION (
    INVENTORYLOCATIONID int NOT NULL,
    LOCATIONID int NULL,
    NAME varchar(80) NULL,
    LOCATIONISCLINIC varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (INVENTORYLOCATIONID)
);

-- INVENTORYLOCATIONMACHINES: WIC/Inventory/Mapping/InventoryLocationMachineMapping.vb
CREATE TABLE INVENTORYLOCATIONMACHINES (
    INVENTORYLOCATIONMACHINEID int NOT NULL,
    INVENTORYLOCATIONID int NULL,
    NAME varchar(80) NOT NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (INVENTORYLOCATIONMACHINEID, NAME)
);

-- INVENTORYREPLACEMENT: WIC/Inventory/Mapping/InventoryReplacementMapping.vb
CREATE TABLE INVENTORYREPLACEMENT (
    INVENTORYREPLACEMENTID int NULL,
    INVENTORYID int NULL,
    INVENTORYITEMID int NULL,
    RECEIVEDDATE datetime NULL,
    QUANTITY int NULL,
    NOTES varchar(400) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL
);

-- INVENTORYRETURNEDITEM: WIC/Inventory/Mapping/InventoryReturnedItemMapping.vb, WIC/Inventory/Mapping/ReturnedItemMapping.vb
CREATE TABLE INVENTORYRETURNEDITEM (
    INVENTORYRETURNEDITEMID int NOT NULL,
    PRODUCTID int NULL,
    RETURNEDDATE datetime NULL,
    NOTES varchar(400) NULL,
    RMANUMBER varchar(25) NULL,
    SERIALNBR varchar(20) NULL,
    QUANTITY int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (INVENTORYRETURNEDITEMID)
);

-- MANUFACTURER: WIC/Inventory/Mapping/ManufacturerMapping.vb
CREATE TABLE MANUFACTURER (
    MANUFACTURERID int NOT NULL,
    NAME varchar(30) NULL,
    MAILINGADDRESS1 varchar(50) NULL,
    MAILINGADDRESS2 varchar(50) NULL,
    MAILINGCITY varchar(30) NULL,
    MAILINGSTATECD varchar(2) NULL,
    MAILINGZIPCODE varchar(9) NULL,
    SHIPPINGADDRESS1 varchar(50) NULL,
    SHIPPINGADDRESS2 varchar(50) NULL,
    SHIPPINGCITY varchar(30) NULL,
    SHIPPINGSTATECD varchar(2) NULL,
    SHIPPINGZIPCODE varchar(9) NULL,
    FAXNBR varchar(10) NULL,
    CONTACTNAME varchar(50) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (MANUFACTURERID)
);

-- MANUFACTURERBRAND: WIC/Inventory/Mapping/ManufacturerBrandMapping.vb
CREATE TABLE MANUFACTURERBRAND (
    MANUFACTURERBRANDID int NOT NULL,
    MANUFACTURERID int NULL,
    DESCRIPTION varchar(30) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (MANUFACTURERBRANDID)
);

-- MANUFACTURERBRANDTYPE: WIC/Inventory/Mapping/ManufacturerBrandTypeMapping.vb
CREATE TABLE MANUFACTURERBRANDTYPE (
    MANUFACTURERBRANDTYPEID int NOT NULL,
    MANUFACTURERBRANDID int NULL,
    DESCRIPTION varchar(30) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (MANUFACTURERBRANDTYPEID)
);

-- ORDERITEM: WIC/Inventory/Mapping/OrderItemMapping.vb
CREATE TABLE ORDERITEM (
    ORDERREQUESTID int NOT NULL,
    ORDERITEMID int NOT NULL,
    PRODUCTID int NULL,
    PACKAGING varchar(2) NULL,
    QUANTITY int NULL,
    ESTIMATEDCOSTEACH decimal(18,2) NULL,
    ESTIMATEDCOST decimal(18,2) NULL,
    STATUS varchar(1) NULL,
    STATUSDATE datetime NULL,
    USEFOODFUNDS varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (ORDERREQUESTID, ORDERITEMID)
);

-- ORDERITEMRECEIVED: WIC/Inventory/Mapping/OrderItemReceivedMapping.vb
CREATE TABLE ORDERITEMRECEIVED (
    ORDERITEMRECEIVEDID int NOT NULL,
    ORDERREQUESTID int NULL,
    ORDERITEMID int NULL,
    QUANTITY int NULL,
    RECEIVEDDATE datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (ORDERITEMRECEIVEDID)
);

-- ORDERPACKAGING: WIC/Inventory/Mapping/OrderPackagingItemMapping.vb
CREATE TABLE ORDERPACKAGING (
    PRODUCTID int NOT NULL,
    PACKAGING varchar(2) NOT NULL,
    PACKAGEQUANTITY int NULL,
    ESTIMATEDPRICE decimal(18,2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (PRODUCTID, PACKAGING)
);

-- ORDERREQUEST: WIC/Inventory/Mapping/OrderRequestMapping.vb
CREATE TABLE ORDERREQUEST (
    ORDERREQUESTID int NOT NULL,
    EXTERNALVENDORID int NULL,
    ORDERDATE datetime NULL,
    DUEDATE datetime NULL,
    STATUS varchar(2) NULL,
    REFERENCENBR varchar(20) NULL,
    CANCELDATE datetime NULL,
    CANCELREASON varchar(2) NULL,
    ORDEREDBY varchar(60) NULL,
    ORDERAMOUNT decimal(18,2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (ORDERREQUESTID)
);

-- PRODUCT: WIC/Inventory/Mapping/ProductMapping.vb
CREATE TABLE PRODUCT (
    PRODUCTID int NOT NULL,
    MANUFACTURERID int NULL,
    MANUFACTURERBRANDID int NULL,
    MANUFACTURERBRANDTYPEID int NULL,
    CLASS varchar(2) NULL,
    SUBCLASS varchar(2) NULL,
    SUBCLASSUSE varchar(1) NULL,
    SUBCLASSTYPE varchar(1) NULL,
    UNITOFMEASURE varchar(2) NULL,
    BASEFOODCATEGORYID varchar(3) NULL,
    WICEQUIVALENTUOM varchar(3) NULL,
    WICEQUIVALENTPKGUNITS decimal(18,2) NULL,
    STATUS varchar(2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (PRODUCTID)
);

-- V_MANUFACTURERBRAND: WIC/Inventory/Mapping/ManufacturerBrandListItemMapping.vb (InventoryManager.GetBrands: Manage
-- Inventory's Manufacturer Brand list and the product window's brand combo). In the product a view: each brand
-- (MANUFACTURERBRAND) with its manufacturer's name (MANUFACTURER).
CREATE VIEW V_MANUFACTURERBRAND AS
SELECT b.MANUFACTURERBRANDID, b.DESCRIPTION, m.NAME, b.MANUFACTURERID
FROM MANUFACTURERBRAND b
LEFT JOIN MANUFACTURER m ON m.MANUFACTURERID = b.MANUFACTURERID;

-- V_MANUFACTURERBRANDTYPE: WIC/Inventory/Mapping/ManufacturerBrandTypeListItemMapping.vb (InventoryManager.GetBrandTypes:
-- Manage Inventory's Brand Type list and the product window's brand type combo). In the product a view: each brand type
-- (MANUFACTURERBRANDTYPE) with its brand's description (MANUFACTURERBRAND) and the brand's manufacturer's name.
CREATE VIEW V_MANUFACTURERBRANDTYPE AS
SELECT t.MANUFACTURERBRANDTYPEID, m.NAME, t.DESCRIPTION AS TypeDescription, b.DESCRIPTION AS BrandName
FROM MANUFACTURERBRANDTYPE t
LEFT JOIN MANUFACTURERBRAND b ON b.MANUFACTURERBRANDID = t.MANUFACTURERBRANDID
LEFT JOIN MANUFACTURER m ON m.MANUFACTURERID = b.MANUFACTURERID;

-- ======== 055_WICParticipant

-- ADJUNCTIVEINCOMEELIGIBILITY: Mapping/AdjunctiveIncomeEligibilityMapping.vb
CREATE TABLE ADJUNCTIVEINCOMEELIGIBILITY (
    ADJUNCTIVEID int NOT NULL,
    ADJUNCTIVETYPE int NULL,
    NAME varchar(50) NULL,
    ACTIVE varchar(1) NULL,
    INDIVIDUALONLY varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (ADJUNCTIVEID)
);

-- AGENCYPROGRAM: Mapping/AgencyProgramMapping.vb
CREATE TABLE AGENCYPROGRAM (
    AGENCYPROGRAMID int NOT NULL,
    NAME varchar(80) NULL,
    STATEPROGRAMID int NULL,
    SORTVALUE int NULL,
    ACTIVE varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (AGENCYPROGRAMID)
);

-- AGENCYPROGRAMLOCATION: Mapping/AgencyProgramLocationMapping.vb
CREATE TABLE AGENCYPROGRAMLOCATION (
    AGENCYPROGRAMID int NOT NULL,
    AGENCYID varchar(3) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (AGENCYPROGRAMID)
);

-- AGENCYPROGRAMORGANIZATION: Mapping/AgencyProgramOrganizationMapping.vb
CREATE TABLE AGENCYPROGRAMORGANIZATION (
    AGENCYPROGRAMID int NOT NULL,
    ORGANIZATIONID int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (AGENCYPROGRAMID)
);

-- ALERT: Mapping/AlertListItemMapping.vb
CREATE TABLE ALERT (
    ALERTID int NOT NULL,
    HOUSEHOLDID varchar(8) NULL,
    STATEWICID varchar(8) NULL,
    PROTECTED varchar(1) NULL,
    MESSAGETEXT varchar(4000) NULL,
    ACTIVEDATE datetime NULL,
    HOUSEHOLDDISPLAY varchar(1) NULL,
    FMALERT varchar(1) NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (ALERTID)
);

-- ANEMIACUTOFF: Mapping/AnemiaCutoffMapping.vb
CREATE TABLE ANEMIACUTOFF (
    WICSTATUS varchar(1) NOT NULL,
    AGECATEGORYID varchar(2) NOT NULL,
    ALTITUDEID varchar(2) NOT NULL,
    SMOKINGAMOUNTID int NOT NULL,
    HEMATOCRITTHRESHOLD decimal(18,2) NULL,
    HEMOGLOBINTHRESHOLD decimal(18,2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (WICSTATUS, AGECATEGORYID, ALTITUDEID, SMOKINGAMOUNTID)
);

-- ANTHROPCONTACT: Mapping/AnthropContactMapping.vb
CREATE TABLE ANTHROPCONTACT (
    STATEWICID varchar(8) NOT NULL,
    MEASUREMENTDATE datetime NOT NULL,
    CERTSTARTDATE datetime NULL,
    LENGTHINCHES int NULL,
    LENGTHEIGHTHS int NULL,
    RECUMBENT varchar(1) NULL,
    WEIGHTPOUNDS int NULL,
    WEIGHTOUNCES int NULL,
    INCORRECTREASON varchar(1) NULL,
    WICSTATUS varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    UPDATERECORD varchar(1) NULL,
    MEASUREMENTSOURCE varchar(2) NULL,
    DONOTPLOT varchar(1) NULL,
    PRIMARY KEY (STATEWICID, MEASUREMENTDATE)
);

-- BLOODWORK: Mapping/BloodWorkMapping.vb
CREATE TABLE BLOODWORK (
    STATEWICID varchar(8) NOT NULL,
    RESULTDATE datetime NOT NULL,
    CERTSTARTDATE datetime NULL,
    HEMATOCRIT decimal(18,2) NULL,
    HEMOGLOBIN decimal(18,2) NULL,
    LEAD int NULL,
    EP int NULL,
    EXCEPTIONREASON varchar(1) NULL,
    WICSTATUS varchar(1) NULL,
    DELAYEDBLOODWORK varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    UPDATERECORD varchar(1) NULL,
    PRIMARY KEY (STATEWICID, RESULTDATE)
);

-- CertHistory: Mapping/CertStepMapping.vb
CREATE TABLE CertHistory (
    CertHistoryID int NOT NULL,
    CertificationID int NULL,
    MidCertificationID int NULL,
    CertStepID varchar(10) NULL,
    StepAcknowledged char(1) NULL,
    CreateUserId varchar(20) NULL,
    CreateDTTM datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDTTM datetime NULL,
    PRIMARY KEY (CertHistoryID)
);

-- CERTSTAFFESIGN: Mapping/StaffESignatureMapping.vb
CREATE TABLE CERTSTAFFESIGN (
    CERTIFICATIONID int NOT NULL,
    USERID varchar(20) NULL,
    CSIGNATURE text NULL,
    CREATEDUSERID varchar(20) NULL,
    CREATEDDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (CERTIFICATIONID)
);

-- CHILDBFSTOPREASON: Mapping/Mappings.vb
CREATE TABLE CHILDBFSTOPREASON (
    STATEWICID varchar(8) NOT NULL,
    STOPPEDBFREASON varchar(1) NOT NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (STATEWICID, STOPPEDBFREASON)
);

-- BFHISTORY, BFREASONSSTOPPEDHISTORY: each change of a child's breastfeeding and of the reasons it stopped, as the
-- health information saves them (055 BreastFeedingHistory through uspInsertIntoBFHistory and
-- uspInsertIntoBFReasonsStoppedHistory; F2).
CREATE TABLE BFHISTORY (
    STATEWICID varchar(8) NOT NULL,
    CHANGEDDTTM datetime NOT NULL,
    EVERBREASTFED varchar(1) NULL,
    CURRENTLYBREASTFED varchar(1) NULL,
    AMOUNTBREASTFEEDING varchar(1) NULL,
    BFSTARTDATE datetime NULL,
    BFQUITDATE datetime NULL,
    SUPPFEEDSTARTDATE datetime NULL,
    BFOVERYEARNOW varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    PRIMARY KEY (STATEWICID, CHANGEDDTTM)
);

CREATE TABLE BFREASONSSTOPPEDHISTORY (
    STATEWICID varchar(8) NOT NULL,
    CHANGEDDTTM datetime NOT NULL,
    STOPPEDBFREASON varchar(1) NOT NULL,
    CREATEUSERID varchar(20) NULL,
    PRIMARY KEY (STATEWICID, CHANGEDDTTM, STOPPEDBFREASON)
);

-- CLINICPROGRAM: Mapping/Mappings.vb
CREATE TABLE CLINICPROGRAM (
    CLINICPROGRAMID int NOT NULL,
    NAME varchar(80) NULL,
    STATEPROGRAMID varchar(255) NULL,
    AGENCYPROGRAMID varchar(255) NULL,
    SORTVALUE varchar(255) NULL,
    ACTIVE varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (CLINICPROGRAMID)
);

-- CLINICPROGRAMLOCATION: Mapping/Mappings.vb
CREATE TABLE CLINICPROGRAMLOCATION (
    CLINICPROGRAMID varchar(255) NOT NULL,
    AGENCYID varchar(3) NOT NULL,
    SERVICESITEID varchar(3) NOT NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (CLINICPROGRAMID, AGENCYID, SERVICESITEID)
);

-- CLINICPROGRAMORGANIZATION: Mapping/Mappings.vb
CREATE TABLE CLINICPROGRAMORGANIZATION (
    CLINICPROGRAMID varchar(255) NOT NULL,
    ORGANIZATIONID varchar(255) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (CLINICPROGRAMID)
);

-- DIAGECATEGORY: Mapping/DietIntakeAgeCategoryMapping.vb
CREATE TABLE DIAGECATEGORY (
    DIAGECATEGORYID int NOT NULL,
    WICSTATUS varchar(1) NULL,
    DESCRIPTION varchar(30) NULL,
    AGEMETHOD varchar(1) NULL,
    MINAGE int NULL,
    MAXAGE int NULL,
    SORTVALUE int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (DIAGECATEGORYID)
);

-- DIETINTAKECONTACT: Mapping/DietIntakeContactMapping.vb
CREATE TABLE DIETINTAKECONTACT (
    STATEWICID varchar(8) NOT NULL,
    CONTACTDATE datetime NOT NULL,
    DIAGECATEGORYID int NULL,
    WICSTATUS varchar(1) NULL,
    CERTSTARTDATE datetime NULL,
    BFTIMESPERDAY int NULL,
    FORMULAOZSPERDAY int NULL,
    PLANNEDFEEDINGMETHOD varchar(2) NULL,
    EATINGNONFOODITEMS varchar(1) NULL,
    VITAMINS varchar(1) NULL,
    IRONSUPPLEMENTS varchar(1) NULL,
    SPECIALDIET varchar(1) NULL,
    REFERBFCOUNSELOR varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (STATEWICID, CONTACTDATE)
);

-- DIETINTAKERESPONSE: Mapping/DietIntakeContactResponseMapping.vb
CREATE TABLE DIETINTAKERESPONSE (
    STATEWICID varchar(8) NOT NULL,
    CONTACTDATE datetime NOT NULL,
    DIRECOMMENDATIONID int NOT NULL,
    UNITS int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (STATEWICID, CONTACTDATE, DIRECOMMENDATIONID)
);

-- DISCUSSIONTOPIC: Mapping/DiscussionTopicMapping.vb
CREATE TABLE DISCUSSIONTOPIC (
    STATEWICID varchar(8) NOT NULL,
    CONTACTDATE datetime NOT NULL,
    CONTACTMETHOD varchar(1) NOT NULL,
    TOPIC varchar(2) NOT NULL,
    PRIMARY KEY (STATEWICID, CONTACTDATE, CONTACTMETHOD, TOPIC)
);

-- DOCUMENTIMAGETYPE: Mapping/DocumentImageTypeMapping.vb
CREATE TABLE DOCUMENTIMAGETYPE (
    DOCUMENTIMAGETYPECD varchar(2) NOT NULL,
    DESCRIPTION varchar(100) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (DOCUMENTIMAGETYPECD)
);

-- DUPLICATEENROLLPARTICIPATION: Mapping/InvestigationResultMapping.vb
CREATE TABLE DUPLICATEENROLLPARTICIPATION (
    STATEWICID1 varchar(8) NOT NULL,
    HOUSEHOLDID1 varchar(8) NULL,
    LASTNAME1 varchar(25) NULL,
    FIRSTNAME1 varchar(20) NULL,
    MIDDLEINITIAL1 varchar(1) NULL,
    GENDER1 varchar(1) NULL,
    DATEOFBIRTH1 datetime NULL,
    STATEWICID2 varchar(8) NOT NULL,
    HOUSEHOLDID2 varchar(8) NULL,
    LASTNAME2 varchar(25) NULL,
    FIRSTNAME2 varchar(20) NULL,
    MIDDLEINITIAL2 varchar(1) NULL,
    GENDER2 varchar(1) NULL,
    DATEOFBIRTH2 datetime NULL,
    DUALENROLLPRINTCYM int NULL,
    PARTICIPATIONCYM int NULL,
    PARTAGENCYID varchar(3) NULL,
    PARTSERVICESITEID varchar(3) NULL,
    PARTCYMLASTREPORTED int NULL,
    PARTINVESTIGATIONCD varchar(2) NULL,
    PARTINVESTIGATIONDT datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (STATEWICID1, STATEWICID2)
);

-- DuplicateParticipants: Mapping/DuplicateParticipantMapping.vb
CREATE TABLE DuplicateParticipants (
    DuplicateParticipantID varchar(16) NOT NULL,
    StateWICID1 varchar(8) NULL,
    StateWICID2 varchar(8) NULL,
    PercentMatch int NULL,
    IsDuplicate varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (DuplicateParticipantID)
);

-- EBACCOUNT: Mapping/EBAccountMapping.vb
CREATE TABLE EBACCOUNT (
    EBACCOUNTID int NOT NULL,
    COMPLIANCEBUYID int NULL,
    HOUSEHOLDID varchar(8) NULL,
    EFFECTIVEDTTM datetime NULL,
    TERMINATEDDTTM datetime NULL,
    REINSTATEDDTTM datetime NULL,
    AUTHREPPROXYLASTNAME1 varchar(25) NULL,
    AUTHREPPROXYFIRSTNAME1 varchar(20) NULL,
    AUTHREPPROXYMIDDLEINITIAL1 varchar(1) NULL,
    AUTHREPPROXYLASTNAME2 varchar(25) NULL,
    AUTHREPPROXYFIRSTNAME2 varchar(20) NULL,
    AUTHREPPROXYMIDDLEINITIAL2 varchar(1) NULL,
    BENEFITPERIODSTARTDAY int NULL,
    BENEFITPERIODSTOISSUE int NULL,
    COMPLIANCEBUY varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (EBACCOUNTID)
);

-- EBTCARDACCT: Mapping/EBTCardAccountMapping.vb
CREATE TABLE EBTCARDACCT (
    EBTCARDPANNBR varchar(20) NOT NULL,
    EBACCOUNTID decimal(18,2) NOT NULL,
    STATUS varchar(1) NULL,
    STATUSDTTM datetime NULL,
    STATUSREASON varchar(2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (EBTCARDPANNBR, EBACCOUNTID)
);

-- V_FOODINSTRUMENTEBT_DISPOSITION: Mapping/FIDispositionEBTListItemMapping.vb (FoodInstrumentsManager.GetFoodInstrumentEBTDisposition,
-- the EBT Food Instrument Disposition look-up by card number, member or household). In the product a view: each food
-- instrument as in V_FOODINSTRUMENT_DISPOSITION, with its set's agency and the card of the member's household: its
-- EBT account (EBACCOUNT) and the account's active card (EBTCARDACCT, status A; the household EBT account window
-- terminates the card it replaces).
CREATE VIEW V_FOODINSTRUMENTEBT_DISPOSITION AS
SELECT f.SERIALNO AS CheckNumber, f.FOODINSTRUMENTTYPE AS FoodInstrumentType, s.SERVICESITEID AS ServiceSiteId,
       s.AGENCYID AS AgencyId,
       CASE WHEN f.VOIDEDDATE IS NOT NULL THEN 1 WHEN f.REPORTEDSTOLENDATE IS NOT NULL THEN 3
            WHEN f.REPORTEDLOSTDATE IS NOT NULL THEN 6 WHEN f.PAIDDATE IS NOT NULL THEN 0
            WHEN f.EXPIRATIONDATE < date('now', 'localtime') THEN 2 ELSE 4 END AS CheckStatus,
       s.ISSUEDDATE AS IssuedDate, s.PARTICIPATIONDATE AS ParticipationDate, f.EXPIRATIONDATE AS ExpirationDate,
       s.FIRSTUSEDATE AS FirstUseDate, s.LASTUSEDATE AS LastUseDate, f.PAIDDATE AS PaidDate, f.PAIDAMT AS PaidAmount,
       f.VOIDEDDATE AS VoidDate, f.VOIDREASON AS VoidReason, f.REPORTEDSTOLENDATE AS ReportedStolenDate,
       s.STATEWICID AS StateWicId, m.HOUSEHOLDID AS HouseholdId, m.FIRSTNAME AS FirstName, m.LASTNAME AS LastName,
       m.MIDDLEINITIAL AS MiddleInitial, s.WICSTATUS AS WicStatus, c.EBTCARDPANNBR AS EBTCARDPANNBR,
       a.EBACCOUNTID AS EBACCOUNTID
FROM FOODINSTRUMENT f
JOIN FOODINSTRUMENTSET s ON s.FOODINSTRUMENTSETID = f.FOODINSTRUMENTSETID
LEFT JOIN MEMBER m ON m.STATEWICID = s.STATEWICID
LEFT JOIN EBACCOUNT a ON a.HOUSEHOLDID = m.HOUSEHOLDID
LEFT JOIN EBTCARDACCT c ON c.EBACCOUNTID = a.EBACCOUNTID AND c.STATUS = 'A';

-- EBTCARDACCTHISTORY: Mapping/EBTCardAcctHistoryMapping.vb
CREATE TABLE EBTCARDACCTHISTORY (
    EBTCARDACCTHISTORYID decimal(18,2) NOT NULL,
    EBTCARDPANNBR varchar(20) NOT NULL,
    EBACCOUNTID decimal(18,2) NOT NULL,
    STATUS varchar(1) NULL,
    STATUSDTTM datetime NULL,
    STATUSREASON varchar(2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (EBTCARDACCTHISTORYID, EBTCARDPANNBR, EBACCOUNTID)
);

-- EBTCardSignature: the signature a cardholder gives for an EBT card (055 EBTCardSignature, 062 frmEBTViewSignature).
CREATE TABLE EBTCardSignature (
    SignatureID int NOT NULL,
    AgencyID varchar(3) NULL,
    ServiceSiteID varchar(3) NULL,
    StateWicID varchar(8) NULL,
    ProxyID varchar(2) NULL,
    PAN varchar(20) NULL,
    ESignature text NULL,
    FirstName varchar(50) NULL,
    LastName varchar(50) NULL,
    CreateUserID varchar(20) NULL,
    CreateDate datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDate datetime NULL,
    PRIMARY KEY (SignatureID)
);
-- EBTHOTCARD: Mapping/EBTHotCardMapping.vb
CREATE TABLE EBTHOTCARD (
    EBTCARDPANNBR varchar(20) NOT NULL,
    EBACCOUNTID decimal(18,2) NOT NULL,
    TRANSTYPE varchar(3) NULL,
    AGENCYID varchar(3) NULL,
    SERVICESITEID varchar(3) NULL,
    TRANSDTTM datetime NULL,
    UNLOCKDTTM datetime NULL,
    REASONCODE varchar(2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (EBTCARDPANNBR, EBACCOUNTID)
);

-- EDUCATIONCONTACTITEM: Mapping/EducationContactItemMapping.vb
CREATE TABLE EDUCATIONCONTACTITEM (
    STATEWICID varchar(8) NOT NULL,
    CONTACTDATE datetime NOT NULL,
    CONTACTMETHOD varchar(1) NOT NULL,
    CONTACTTYPE varchar(1) NOT NULL,
    TOPICCD int NOT NULL,
    CERTSTARTDATE datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (STATEWICID, CONTACTDATE, CONTACTMETHOD, CONTACTTYPE, TOPICCD)
);

-- EDUCATIONTOPIC: Mapping/EducationTopicMapping.vb
CREATE TABLE EDUCATIONTOPIC (
    TOPICCD int NOT NULL,
    CONTACTMETHOD varchar(1) NOT NULL,
    CONTACTTYPE varchar(1) NOT NULL,
    DESCRIPTION varchar(50) NULL,
    INITIALLYSELECTED varchar(1) NULL,
    WICSTATUS varchar(1) NULL,
    ACTIVE varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (TOPICCD, CONTACTMETHOD, CONTACTTYPE)
);

-- FIXEDLOCATION: Mapping/FixedLocationListItemMapping.ClassVersion.vb
CREATE TABLE FIXEDLOCATION (
    FIXEDLOCATIONID int NOT NULL,
    FIXEDLOCATIONDESC varchar(200) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FIXEDLOCATIONID)
);

-- GOALCONTACT: Mapping/GoalContactMapping.ClassVersion.vb
CREATE TABLE GOALCONTACT (
    STATEWICID varchar(8) NOT NULL,
    CONTACTDATE datetime NOT NULL,
    GOAL varchar(1) NOT NULL,
    CERTSTARTDATE datetime NULL,
    WICSTATUS varchar(1) NULL,
    GOALRESULT varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    PRIMARY KEY (STATEWICID, CONTACTDATE, GOAL)
);

-- GSCHANGEHOUSEHOLDID: Mapping/GsChangeHouseholdIdMapping.ClassVersion.vb
CREATE TABLE GSCHANGEHOUSEHOLDID (
    STATEWICID int NOT NULL,
    HOUSEHOLDCHANGEEBTID int NOT NULL,
    DETERMINENEWHOUSEHOLD varchar(1) NULL,
    REMOVECURRENTBENEFITS varchar(1) NULL,
    REMOVEAUTHREPCARDS varchar(1) NULL,
    REVIEWNEWHOUSEHOLD varchar(1) NULL,
    ADDBENEFITSNEWHOUSEHOLD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    REISSUEFULLBENEFITS varchar(1) NULL,
    FOODPACKAGEPRORATION varchar(1) NULL,
    PRIMARY KEY (STATEWICID, HOUSEHOLDCHANGEEBTID)
);

-- GSCONTROL: Mapping/GsControlMapping.ClassVersion.vb
CREATE TABLE GSCONTROL (
    CERTIFICATIONID int NOT NULL,
    DEMOGRAPHICSENTERED varchar(1) NULL,
    EBTHHDEMOGRAPHICSENTERED varchar(1) NULL,
    HEALTHINFOENTERED varchar(1) NULL,
    HWBENTERED varchar(1) NULL,
    IMMUNIZATIONENTERED varchar(1) NULL,
    DIETINTAKEENTERED varchar(1) NULL,
    RISKFACTORENTERED varchar(1) NULL,
    REFERRALOTHPROGENTERED varchar(1) NULL,
    NUTRITIONEDENTERED varchar(1) NULL,
    FOODPRESCRIPTIONENTERED varchar(1) NULL,
    SOAPNOTEENTERED varchar(1) NULL,
    CPAFOLLOWUPENTERED varchar(1) NULL,
    ISSUECHECKSENTERED varchar(1) NULL,
    SYSASSGNPRIORITY varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (CERTIFICATIONID)
);

-- HEALTHNOTE: Mapping/HealthnoteMapping.ClassVersion.vb
CREATE TABLE HEALTHNOTE (
    NOTEID int NOT NULL,
    STATEWICID varchar(8) NULL,
    NOTETEXT varchar(255) NULL,
    CERTSTARTDATE datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    NOTETYPE varchar(1) NULL,
    UPDATERECORD varchar(1) NULL,
    PROTECTED varchar(1) NULL,
    APPLICATIONAREACD varchar(3) NULL,
    NOTESUBJECTID varchar(10) NULL,
    PRIMARY KEY (NOTEID)
);

-- HOUSEHOLD: Mapping/HouseHoldMapping.vb
CREATE TABLE HOUSEHOLD (
    HOUSEHOLDID varchar(8) NOT NULL,
    ADDRESS varchar(50) NULL,
    STATECD varchar(2) NULL,
    ZIPCODE varchar(9) NULL,
    COUNTYCD varchar(3) NULL,
    LEGALMUNICIPALITYID varchar(4) NULL,
    LOCALMUNICIPALITYID varchar(4) NULL,
    MAILADDRESS varchar(50) NULL,
    MAILCITY varchar(30) NULL,
    MAILSTATE varchar(2) NULL,
    MAILZIP varchar(9) NULL,
    TELEPHONE1 varchar(10) NULL,
    COMMENT1 varchar(30) NULL,
    TELEPHONE2 varchar(10) NULL,
    COMMENT2 varchar(30) NULL,
    TANF varchar(1) NULL,
    FOODSTAMPS varchar(1) NULL,
    HOUSEHOLDSIZE int NULL,
    LANGUAGE1 varchar(1) NULL,
    LANGUAGE1READ varchar(1) NULL,
    LANGUAGE1SPOKEN varchar(1) NULL,
    LANGUAGE2 varchar(1) NULL,
    LANGUAGE2READ varchar(1) NULL,
    LANGUAGE2SPOKEN varchar(1) NULL,
    INTERPRETERNEEDED varchar(1) NULL,
    HOWHEARDABOUTWIC varchar(1) NULL,
    HOMELESS varchar(1) NULL,
    MIGRANT varchar(1) NULL,
    HOUSEHOLDSMOKING varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    UPDATERECORD varchar(1) NULL,
    FDPIR varchar(1) NULL,
    LANGUAGEPREFERENCE varchar(2) NULL,
    HOMELESSVERIFIEDDATE datetime NULL,
    EMAILADDRESS varchar(100) NULL,
    EBTPRIMARYCARDHOLDERID varchar(15) NULL,
    EBTALTERNATECARDHOLDERID varchar(15) NULL,
    AUTHREPLASTNAME varchar(25) NULL,
    AUTHREPFIRSTNAME varchar(20) NULL,
    AUTHREPMIDDLEINITIAL varchar(1) NULL,
    AUTHREPRELATIONSHIP varchar(10) NULL,
    AUTHREPMARITALSTATUS varchar(1) NULL,
    AUTHREPEDUCATIONLEVEL varchar(2) NULL,
    AUTHREPREGISTERTOVOTE varchar(1) NULL,
    ALTREP1LASTNAME varchar(25) NULL,
    ALTREP1FIRSTNAME varchar(20) NULL,
    ALTREP1MIDDLEINITIAL varchar(1) NULL,
    ALTREP1RELATIONSHIP varchar(10) NULL,
    ALTREP2LASTNAME varchar(25) NULL,
    ALTREP2FIRSTNAME varchar(20) NULL,
    ALTREP2MIDDLEINITIAL varchar(1) NULL,
    ALTREP2RELATIONSHIP varchar(10) NULL,
    PRIMARY KEY (HOUSEHOLDID)
);

-- V_DIRECTDIST_GROCERY_LIST: GroceryListMapping.vb (048 GroceryListManager.Search: D1's counter search and redemption,
-- the food distribution reports). A view: each direct-distribution food instrument (delivery system D) issued, its
-- set's member and dates, the member's name and household, and the household's authorized representative and two
-- alternates, first name then last.
CREATE VIEW V_DIRECTDIST_GROCERY_LIST AS
SELECT m.HOUSEHOLDID, s.STATEWICID, m.LASTNAME, m.FIRSTNAME, m.MIDDLEINITIAL, f.SERIALNO, s.FIRSTUSEDATE, s.LASTUSEDATE,
       NULLIF(TRIM(COALESCE(h.AUTHREPFIRSTNAME, '') || ' ' || COALESCE(h.AUTHREPLASTNAME, '')), '') AS AUTHORIZEDREPNAME,
       NULLIF(TRIM(COALESCE(h.ALTREP1FIRSTNAME, '') || ' ' || COALESCE(h.ALTREP1LASTNAME, '')), '') AS AUTHORIZEDREP1NAME,
       NULLIF(TRIM(COALESCE(h.ALTREP2FIRSTNAME, '') || ' ' || COALESCE(h.ALTREP2LASTNAME, '')), '') AS AUTHORIZEDREP2NAME
FROM FOODINSTRUMENT f
JOIN FOODINSTRUMENTSET s ON s.FOODINSTRUMENTSETID = f.FOODINSTRUMENTSETID
JOIN MEMBER m ON m.STATEWICID = s.STATEWICID
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
WHERE f.DELIVERYSYSTEMTYPE = 'D';

-- V_PARTICIPANT_INSURANCE_TYPE_ITEMS: Mapping/ParticipantInsuranceTypeListItemMapping.vb; per participation month (the benefit
-- sets' PARTICIPATIONDATE, yyyyMM), the household's county and the member's insurance and medical home types (their
-- descriptions from REFERENCEDICTIONARY INSTYPE and TYPMEDHOME), the participants issued benefits by the sets' category.
CREATE VIEW V_PARTICIPANT_INSURANCE_TYPE_ITEMS AS
SELECT h.COUNTYCD, c.NAME AS COUNTYNAME, m.INSURANCETYPE, i.DESCRIPTION AS INSURANCE, m.MEDICALHOMETYPE, t.DESCRIPTION AS MEDICALHOME,
       COUNT(DISTINCT CASE WHEN p.WICSTATUS = 'I' THEN p.STATEWICID END) AS COUNTINFANTS,
       COUNT(DISTINCT CASE WHEN p.WICSTATUS = 'C' THEN p.STATEWICID END) AS COUNTCHILDREN,
       COUNT(DISTINCT CASE WHEN p.WICSTATUS = 'P' THEN p.STATEWICID END) AS COUNTPREGNANT,
       COUNT(DISTINCT CASE WHEN p.WICSTATUS = 'B' THEN p.STATEWICID END) AS COUNTBREASTFED,
       COUNT(DISTINCT CASE WHEN p.WICSTATUS = 'N' THEN p.STATEWICID END) AS COUNTNONBREASTFED,
       CAST(p.PARTICIPATIONDATE AS int) AS ParticipationCYM
FROM FOODINSTRUMENTSET p
JOIN MEMBER m ON m.STATEWICID = p.STATEWICID
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
LEFT JOIN COUNTY c ON c.COUNTYCD = h.COUNTYCD
LEFT JOIN REFERENCEDICTIONARY i ON i.CATEGORY = 'INSTYPE' AND i.EXTERNALID = m.INSURANCETYPE
LEFT JOIN REFERENCEDICTIONARY t ON t.CATEGORY = 'TYPMEDHOME' AND t.EXTERNALID = m.MEDICALHOMETYPE
GROUP BY h.COUNTYCD, c.NAME, m.INSURANCETYPE, i.DESCRIPTION, m.MEDICALHOMETYPE, t.DESCRIPTION, p.PARTICIPATIONDATE;

-- HOUSEHOLDCHANGE: Mapping/HouseholdIdChangeMapping.vb
CREATE TABLE HOUSEHOLDCHANGE (
    HOUSEHOLDCHANGEID int NOT NULL,
    STATEWICID varchar(8) NULL,
    AGENCYID varchar(3) NULL,
    OLDHOUSEHOLDID varchar(8) NULL,
    NEWHOUSEHOLDID varchar(8) NULL,
    CHANGEREASON varchar(1) NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (HOUSEHOLDCHANGEID)
);

-- HOUSEHOLDHISTORY: Mapping/HouseholdHistoryMapping.vb
CREATE TABLE HOUSEHOLDHISTORY (
    HOUSEHOLDID varchar(8) NOT NULL,
    ADDRESS varchar(50) NULL,
    STATECD varchar(2) NULL,
    ZIPCODE varchar(9) NULL,
    COUNTYCD varchar(3) NULL,
    LEGALMUNICIPALITYID varchar(4) NULL,
    LOCALMUNICIPALITYID varchar(4) NULL,
    MAILADDRESS varchar(50) NULL,
    MAILCITY varchar(30) NULL,
    MAILSTATE varchar(2) NULL,
    MAILZIP varchar(9) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    AUTHREPLASTNAME varchar(25) NULL,
    AUTHREPFIRSTNAME varchar(20) NULL,
    AUTHREPMIDDLEINITIAL varchar(1) NULL,
    AUTHREPRELATIONSHIP varchar(10) NULL,
    AUTHREPMARITALSTATUS varchar(1) NULL,
    AUTHREPEDUCATIONLEVEL varchar(2) NULL,
    AUTHREPREGISTERTOVOTE varchar(1) NULL,
    ALTREP1LASTNAME varchar(25) NULL,
    ALTREP1FIRSTNAME varchar(20) NULL,
    ALTREP1MIDDLEINITIAL varchar(1) NULL,
    ALTREP1RELATIONSHIP varchar(10) NULL,
    ALTREP2LASTNAME varchar(25) NULL,
    ALTREP2FIRSTNAME varchar(20) NULL,
    ALTREP2MIDDLEINITIAL varchar(1) NULL,
    ALTREP2RELATIONSHIP varchar(10) NULL,
    CHANGETYPE varchar(20) NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (HOUSEHOLDID, CREATEDTTM)
);

-- IMMUNIZATIONDOSE: Mapping/ImmunizationDoseItemMapping.vb
CREATE TABLE IMMUNIZATIONDOSE (
    IMMUNIZATIONDOSEID int NOT NULL,
    STATEWICID varchar(8) NULL,
    SERIESID varchar(15) NULL,
    VACCINEID varchar(24) NULL,
    RECEIVEDDATE datetime NULL,
    VACCINEDOSE varchar(10) NULL,
    DOSEPROVIDER varchar(10) NULL,
    RECEIVEDONSITE varchar(1) NULL,
    DOSESERIALNUMBER varchar(2) NULL,
    SERIESDOSE int NULL,
    SENTTOREGISTRY varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    UPDATERECORD varchar(1) NULL,
    PRIMARY KEY (IMMUNIZATIONDOSEID)
);

-- IMMUNIZATIONSERIES: Mapping/ImmunizationSeriesItemMapping.vb
CREATE TABLE IMMUNIZATIONSERIES (
    SERIESID varchar(15) NOT NULL,
    FAMILYID varchar(5) NULL,
    NAME varchar(50) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (SERIESID)
);

-- INCOMECONTACT: Mapping/IncomeContactMapping.vb
CREATE TABLE INCOMECONTACT (
    STATEWICID varchar(8) NOT NULL,
    SCREENDATE datetime NOT NULL,
    CERTSTARTDATE datetime NULL,
    ANNUALAMOUNT decimal(18,2) NULL,
    MONTHLYAMOUNT decimal(18,2) NULL,
    WEEKLYAMOUNT decimal(18,2) NULL,
    HOUSEHOLDSIZE int NULL,
    PRESUMPTIVEELIGIBILITYDATE datetime NULL,
    PENDINGPROOF varchar(1) NULL,
    TANF varchar(1) NULL,
    FOODSTAMPS varchar(1) NULL,
    MEDICAID varchar(1) NULL,
    OTHER varchar(1) NULL,
    FDPIR varchar(1) NULL,
    TANFPROOFCD varchar(2) NULL,
    FOODSTAMPSPROOFCD varchar(2) NULL,
    MEDICAIDPROOFCD varchar(2) NULL,
    OTHERPROOFCD varchar(2) NULL,
    FDPIRPROOFCD varchar(2) NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    ORIGINALSCREENDATE datetime NULL,
    PRIMARY KEY (STATEWICID, SCREENDATE)
);

-- IncomeContactAdjunctiveItem: Mapping/IncomeContactAdjunctiveItemMapping.vb
CREATE TABLE IncomeContactAdjunctiveItem (
    STATEWICID varchar(8) NOT NULL,
    SCREENDATE datetime NOT NULL,
    ADJUNCTIVEID int NOT NULL,
    PROOFCODE varchar(3) NULL,
    INDIVIDUALONLY varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (STATEWICID, SCREENDATE, ADJUNCTIVEID)
);

-- INCOMEELIGIBILITYAMOUNT: Mapping/IncomeEligibilityAmountMapping.vb
CREATE TABLE INCOMEELIGIBILITYAMOUNT (
    FISCALYEAR varchar(4) NOT NULL,
    HOUSEHOLDSIZE int NOT NULL,
    ANNUALAMOUNT decimal(18,2) NULL,
    MONTHLYAMOUNT decimal(18,2) NULL,
    WEEKLYAMOUNT decimal(18,2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FISCALYEAR, HOUSEHOLDSIZE)
);

-- V_INCOME_GUIDELINES: the Income Guidelines report's rows (044 CaseLoadManager.GetIncomeGuidelineItems, by fiscal year):
-- for each household size, the yearly income at 100, 133, 170 and 185 percent of poverty, from the fiscal year's WIC
-- income limit (INCOMEELIGIBILITYAMOUNT, 185 percent of poverty).
CREATE VIEW V_INCOME_GUIDELINES AS
SELECT FISCALYEAR, HOUSEHOLDSIZE, CAST(ROUND(ANNUALAMOUNT / 1.85) AS int) AS POVERTY100,
       CAST(ROUND(ANNUALAMOUNT * 1.33 / 1.85) AS int) AS POVERTY133, CAST(ROUND(ANNUALAMOUNT * 1.70 / 1.85) AS int) AS POVERTY170,
       CAST(ROUND(ANNUALAMOUNT) AS int) AS POVERTY185
FROM INCOMEELIGIBILITYAMOUNT;

-- INCOMEITEM: Mapping/IncomeItemMapping.vb
CREATE TABLE INCOMEITEM (
    STATEWICID varchar(8) NOT NULL,
    SCREENDATE datetime NOT NULL,
    LINEITEMID int NOT NULL,
    FREQUENCY varchar(1) NULL,
    AMOUNT decimal(18,2) NULL,
    UPDATERECORD varchar(1) NULL,
    HOURSPERWEEK int NULL,
    DURATION int NULL,
    PROOFOFINCOME varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (STATEWICID, SCREENDATE, LINEITEMID)
);

-- INITIALCONTACT: Mapping/InitialContactMapping.vb
CREATE TABLE INITIALCONTACT (
    InitialContactID int NOT NULL,
    STATEWICID varchar(8) NULL,
    INITIALCONTACTDATE datetime NULL,
    INITIALCONTACTTYPEID int NULL,
    FIRSTAPPOINTMENTOFFEREDDATE datetime NULL,
    CERTIFICATIONID int NULL,
    COMMENTS varchar(50) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    WICStatus varchar(1) NULL,
    INITIALMIGRANT varchar(1) NULL,
    PRIMARY KEY (InitialContactID)
);

-- InterviewAgency: Mapping/InterviewAgencyMapping.vb
CREATE TABLE InterviewAgency (
    InterviewAgencyID int NOT NULL,
    InterviewID int NULL,
    AgencyID varchar(3) NULL,
    WICStatus varchar(1) NULL,
    AgeCategoryID varchar(1) NULL,
    AmountBreastfeeding varchar(10) NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDtTm datetime NULL,
    PRIMARY KEY (InterviewAgencyID)
);

-- InterviewAgencyEditPoint: Interview.vb
CREATE TABLE InterviewAgencyEditPoint (
    AgencyID varchar(3) NOT NULL,
    InterviewType varchar(10) NOT NULL,
    EditData varchar(255) NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDtTm datetime NULL,
    PRIMARY KEY (AgencyID, InterviewType)
);

-- InterviewAgencyRiskFactor: Mapping/InterviewAgencyRiskFactorMapping.vb
CREATE TABLE InterviewAgencyRiskFactor (
    InterviewAgencyID int NOT NULL,
    InterviewID int NOT NULL,
    InterviewQuestionID int NOT NULL,
    InterviewAnswerID int NOT NULL,
    RiskFactorID varchar(6) NOT NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDtTm datetime NULL,
    PRIMARY KEY (InterviewAgencyID, InterviewID, InterviewQuestionID, InterviewAnswerID, RiskFactorID)
);

-- INTRAUTERINEWEIGHT: Mapping/IntrauterineWeightMapping.vb
CREATE TABLE INTRAUTERINEWEIGHT (
    WEEKSOFGESTATION int NOT NULL,
    PERCENTILE10 int NULL,
    PERCENTILE90 int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (WEEKSOFGESTATION)
);

-- LCLOTHPROGRAM: Mapping/LocalOtherProgramReferenceListItemMapping.vb, Mapping/LocalOtherProgramReferenceMapping.vb
CREATE TABLE LCLOTHPROGRAM (
    OTHPROGRAMID int NOT NULL,
    DESCRIPTION varchar(50) NULL,
    AGENCYID varchar(3) NULL,
    PRIMARY KEY (OTHPROGRAMID)
);

-- LOCALUSECAPTION: Mapping/LocalUseCaptionMapping.vb
CREATE TABLE LOCALUSECAPTION (
    CAPTIONID int NOT NULL,
    DESCRIPTION varchar(50) NULL,
    WICSTATUS varchar(1) NULL,
    ORDINALPOSITION int NULL,
    INUSE varchar(1) NULL,
    AGENCYID varchar(3) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    REQUIRED varchar(3) NULL,
    DATERESET datetime NULL,
    PRIMARY KEY (CAPTIONID)
);

-- LOCALUSECODE: Mapping/LocalUseCodeMapping.vb
CREATE TABLE LOCALUSECODE (
    VALUEID int NOT NULL,
    CAPTIONID int NULL,
    DESCRIPTION varchar(50) NULL,
    INUSE varchar(1) NULL,
    AGENCYID varchar(3) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    SortValue int NULL,
    PRIMARY KEY (VALUEID)
);

-- MATERIAL: Mapping/MaterialMapping.vb
CREATE TABLE MATERIAL (
    MATERIALID int NOT NULL,
    WicStatus varchar(1) NULL,
    NAME varchar(50) NULL,
    ACTIVE varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (MATERIALID)
);

-- MaterialContact: Mapping/MaterialContactMapping.vb
CREATE TABLE MaterialContact (
    STATEWICID varchar(8) NOT NULL,
    MaterialDate datetime NOT NULL,
    MATERIALID int NOT NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (STATEWICID, MaterialDate, MATERIALID)
);

-- MEDICALCLINIC: Mapping/MedicalClinicGridMapping.vb, Mapping/MedicalClinicMapping.vb
CREATE TABLE MEDICALCLINIC (
    AgencyID varchar(255) NULL,
    MedicalClinicId int NOT NULL,
    MedicalClinicName varchar(255) NULL,
    ACTIVE varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (MedicalClinicId)
);

-- MEDICALHOME: Mapping/MedicalHomeMapping.vb
CREATE TABLE MEDICALHOME (
    MEDICALHOMEID int NOT NULL,
    MEDICALHOMENAME varchar(30) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (MEDICALHOMEID)
);

-- MedicalProvider: Mapping/MedicalProviderGridMapping.vb, Mapping/MedicalProviderMapping.vb
CREATE TABLE MedicalProvider (
    AgencyID varchar(255) NULL,
    MedicalProviderId int NOT NULL,
    MedicalProviderName varchar(255) NULL,
    ACTIVE varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (MedicalProviderId)
);

-- MEMBERIMAGE: Mapping/MemberImageItemMapping.vb, Mapping/MemberImageMapping.vb
CREATE TABLE MEMBERIMAGE (
    STATEWICID varchar(8) NOT NULL,
    ADDEDDTTM datetime NOT NULL,
    DOCUMENTIMAGETYPECD varchar(2) NULL,
    COMMENTS varchar(250) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    IMAGETYPE varchar(1) NULL,
    CONTENTS varchar(255) NULL,
    PRIMARY KEY (STATEWICID, ADDEDDTTM)
);

-- MEMBEROTHINFO: Mapping/MemberOtherInfoMapping.vb
CREATE TABLE MEMBEROTHINFO (
    STATEWICID varchar(8) NOT NULL,
    STATECAPTIONID1 int NULL,
    STATEVALUEID1 int NULL,
    STATECAPTIONID2 int NULL,
    STATEVALUEID2 int NULL,
    STATECAPTIONID3 int NULL,
    STATEVALUEID3 int NULL,
    STATECAPTIONID4 int NULL,
    STATEVALUEID4 int NULL,
    STATECAPTIONID5 int NULL,
    STATEVALUEID5 int NULL,
    STATECAPTIONID6 int NULL,
    STATEVALUEID6 int NULL,
    LOCALCAPTIONID1 int NULL,
    LOCALVALUEID1 int NULL,
    LOCALCAPTIONID2 int NULL,
    LOCALVALUEID2 int NULL,
    LOCALCAPTIONID3 int NULL,
    LOCALVALUEID3 int NULL,
    LOCALCAPTIONID4 int NULL,
    LOCALVALUEID4 int NULL,
    LOCALCAPTIONID5 int NULL,
    LOCALVALUEID5 int NULL,
    LOCALCAPTIONID6 int NULL,
    LOCALVALUEID6 int NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (STATEWICID)
);

-- NutritionAssessmentContact: Mapping/NutritionAssessmentContactMapping.vb
CREATE TABLE NutritionAssessmentContact (
    NutritionAssessmentContactID int NOT NULL,
    StateWICID varchar(8) NULL,
    ContactDate datetime NULL,
    CertStartDate datetime NULL,
    RFAssigned varchar(1) NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDtTm datetime NULL,
    PRIMARY KEY (NutritionAssessmentContactID)
);

-- NutritionAssessmentContactItem: Mapping/NutritionAssessmentContactItemMapping.vb
CREATE TABLE NutritionAssessmentContactItem (
    NutritionAssessmentContactItemID int NOT NULL,
    NutritionAssessmentContactID int NULL,
    InterviewAgencyID int NULL,
    InterviewID int NULL,
    InterviewQuestionID int NULL,
    InterviewAnswerID int NULL,
    InterviewShortAnswerID int NULL,
    InterviewCommentID int NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDtTm datetime NULL,
    PRIMARY KEY (NutritionAssessmentContactItemID)
);

-- NutritionAssessmentContactItemRiskFactor: Mapping/NutritionAssessmentContactItemRiskFactorMapping.vb
CREATE TABLE NutritionAssessmentContactItemRiskFactor (
    NutritionAssessmentContactItemRiskFactorID int NOT NULL,
    NutritionAssessmentContactID int NULL,
    NutritionAssessmentContactItemID int NULL,
    InterviewAgencyID int NULL,
    AmountBreastfeeding2 varchar(10) NULL,
    RiskFactorID varchar(6) NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDtTm datetime NULL,
    PRIMARY KEY (NutritionAssessmentContactItemRiskFactorID)
);

-- ORGANIZATION: Mapping/OrganizationGridMapping.vb, Mapping/OrganizationMapping.vb
CREATE TABLE ORGANIZATION (
    ORGANIZATIONID int NOT NULL,
    NAME varchar(255) NULL,
    ACTIVE varchar(1) NULL,
    ADDRESS1 varchar(255) NULL,
    ADDRESS2 varchar(255) NULL,
    CITY varchar(255) NULL,
    STATECD varchar(255) NULL,
    ZIPCODE varchar(255) NULL,
    COUNTYCD varchar(255) NULL,
    TELEPHONE1 varchar(255) NULL,
    TELEPHONE2 varchar(255) NULL,
    EMAILADDRESS varchar(255) NULL,
    CONTACTNAME varchar(255) NULL,
    ISOUTREACHAGENCY varchar(1) NULL,
    SORTVALUE int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (ORGANIZATIONID)
);

-- ORGANIZATIONAGENCY: Mapping/OrganizationAgencyMapping.vb
CREATE TABLE ORGANIZATIONAGENCY (
    ORGANIZATIONID int NOT NULL,
    AGENCYID varchar(255) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (ORGANIZATIONID)
);

-- OTHPROGRAMCONTACT: Mapping/otherprogramcontactmapping.vb
CREATE TABLE OTHPROGRAMCONTACT (
    STATEWICID varchar(8) NOT NULL,
    CONTACTDATE datetime NOT NULL,
    STATELOCAL varchar(1) NOT NULL,
    PROGRAMID int NOT NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (STATEWICID, CONTACTDATE, STATELOCAL, PROGRAMID)
);

-- OTHPROGRAMCONTACTLOCAL: Mapping/otherlocalprogramparticipationmapping.vb
CREATE TABLE OTHPROGRAMCONTACTLOCAL (
    OTHPROGRAMID int NOT NULL,
    STATEWICID varchar(8) NULL,
    STATELOCAL varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (OTHPROGRAMID)
);

-- OTHPROGRAMCONTACTSTATE: Mapping/otherstateprogramparticipationmapping.vb
CREATE TABLE OTHPROGRAMCONTACTSTATE (
    REFAGENCYID int NOT NULL,
    STATEWICID varchar(8) NULL,
    STATELOCAL varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (REFAGENCYID)
);

-- PEERCOUNSELORREFERRALITEM: Mapping/PeerCounselorReferralItemMapping.vb
CREATE TABLE PEERCOUNSELORREFERRALITEM (
    STATEWICID varchar(8) NOT NULL,
    REFERRALDATE datetime NOT NULL,
    REFDICTEXTERNALID varchar(10) NOT NULL,
    CERTSTARTDATE datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (STATEWICID, REFERRALDATE, REFDICTEXTERNALID)
);

-- POSTPARTUM: Mapping/PostpartumMapping.vb
CREATE TABLE POSTPARTUM (
    POSTPARTUMID int NOT NULL,
    STATEWICID varchar(8) NULL,
    PREGNANCYID int NULL,
    ACTDELIVDATE datetime NULL,
    LMPSTART datetime NULL,
    EXPDELIVDATE datetime NULL,
    DISCHARGEDATE datetime NULL,
    WEIGHTGAINED int NULL,
    WEIGHTATDELIVERY int NULL,
    CSECTION varchar(1) NULL,
    ONWICDURINGPREGNANCY varchar(1) NULL,
    NOPRENATALCARE varchar(1) NULL,
    PRENATALCAREBEGANDATE varchar(6) NULL,
    FINALTRIMESTERCIGSDAY int NULL,
    CURCIGSDAY int NULL,
    SMOKINGCHANGE varchar(1) NULL,
    HOUSEHOLDSMOKING varchar(1) NULL,
    FINALTRIMESTERDRINKSWEEK int NULL,
    CURDRINKSWEEK int NULL,
    HEALTHFACILITYID int NULL,
    LOWBIRTHWEIGHT varchar(1) NULL,
    PREMATUREBIRTH varchar(1) NULL,
    NEONATALDEATH varchar(1) NULL,
    CDCREPORTEDDT datetime NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    MULTIFETALGESTATION varchar(1) NULL,
    DIABETESMELLITUS varchar(1) NULL,
    HYPERTENSION varchar(1) NULL,
    PREPREGBMI decimal(18,2) NULL,
    CLOSELIVEBIRTH varchar(1) NULL,
    PRIMARY KEY (POSTPARTUMID)
);

-- POSTPARTUMINFANTBFSTOPREASON: Mapping/PostpartumInfantBfStopReasonMapping.vb
CREATE TABLE POSTPARTUMINFANTBFSTOPREASON (
    POSTPARTUMID int NOT NULL,
    INFANTNUMBER int NOT NULL,
    STOPPEDBFREASON varchar(1) NOT NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (POSTPARTUMID, INFANTNUMBER, STOPPEDBFREASON)
);

-- PREGNANCY: Mapping/PregnancyMapping.vb
CREATE TABLE PREGNANCY (
    PREGNANCYID int NOT NULL,
    STATEWICID varchar(8) NULL,
    PREGRCDDATE datetime NULL,
    INFODATE datetime NULL,
    LMPSTART datetime NULL,
    EXPDELIVDATE datetime NULL,
    EXPECTMULTIPLEBIRTHS varchar(1) NULL,
    PLANNEDCSECTION varchar(1) NULL,
    NOPRENATALCARE varchar(1) NULL,
    PRENATALCAREBEGANDATE varchar(6) NULL,
    PREPREGWEIGHT int NULL,
    PREPREGHEIGHT int NULL,
    CONCEPTIONAGE int NULL,
    EDUCATIONLEVEL varchar(1) NULL,
    MARITALSTATUS varchar(1) NULL,
    NUMBEROFPREGNANCIES int NULL,
    Parity int NULL,
    NUMBERLIVEBIRTHS int NULL,
    LASTPREGEND varchar(6) NULL,
    NUMBERWICPREGNANCIES int NULL,
    MULTIVITAMINUSEDURINGPREG varchar(1) NULL,
    MULTIVITAMINUSEBEFOREPREG varchar(1) NULL,
    PREPREGCIGSDAY int NULL,
    CURCIGSDAY int NULL,
    SMOKINGCHANGE varchar(1) NULL,
    HOUSEHOLDSMOKING varchar(1) NULL,
    PREPREGDRINKSWEEK int NULL,
    CURDRINKSWEEK int NULL,
    FEEDINGMETHODCODE varchar(1) NULL,
    EATINGNONFOODITEMS varchar(1) NULL,
    CDCREPORTEDDT datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    UPDATERECORD varchar(1) NULL,
    GESTATIONALDIABETES varchar(1) NULL,
    DIABETESMELLITUS varchar(1) NULL,
    HYPERTENSION varchar(1) NULL,
    PREPREGBMI decimal(18,2) NULL,
    BFVERIFIEDPREGNANCY datetime NULL,
    IsCurrentlyBreastfeedingInfant varchar(1) NULL,
    BFAMTDURINGPREG varchar(1) NULL,
    IsCurrentlyBreastfeedingChild varchar(1) NULL,
    CLOSELIVEBIRTH varchar(1) NULL,
    PRIMARY KEY (PREGNANCYID)
);

-- V_NEWLY_ENROLLED_PREGNANCY_TRIMESTER_DETAIL: Mapping/NewlyEnrolledPregnancyTrimesterDetailListItemMapping.vb; per agency, race
-- and month of the certification's start (yyyyMM), the pregnant women (MEMBER WICSTATUS 'P', their latest PREGNANCY) by the
-- trimester (from LMPSTART: under 14 weeks 1, under 28 weeks 2, else 3) they enrolled in (TrimesterE?) and the one their
-- prenatal care began in (PRENATALCAREBEGANDATE, MMyyyy; N when none is kept or NOPRENATALCARE is 'Y').
CREATE VIEW V_NEWLY_ENROLLED_PREGNANCY_TRIMESTER_DETAIL AS
SELECT x.AGENCYID AS AgencyId, a.NAME AS AgencyName, a.STATECD AS StateCd, x.RACEETHNICITY AS RaceCode, r.RACEDESCRIPTION AS RaceName,
       SUM(CASE WHEN x.ENROLLED = 1 AND x.PRENATAL = '1' THEN 1 ELSE 0 END) AS Trimester11,
       SUM(CASE WHEN x.ENROLLED = 1 AND x.PRENATAL = '2' THEN 1 ELSE 0 END) AS Trimester12,
       SUM(CASE WHEN x.ENROLLED = 1 AND x.PRENATAL = '3' THEN 1 ELSE 0 END) AS Trimester13,
       SUM(CASE WHEN x.ENROLLED = 1 AND x.PRENATAL = 'N' THEN 1 ELSE 0 END) AS Trimester1N,
       SUM(CASE WHEN x.ENROLLED = 2 AND x.PRENATAL = '1' THEN 1 ELSE 0 END) AS Trimester21,
       SUM(CASE WHEN x.ENROLLED = 2 AND x.PRENATAL = '2' THEN 1 ELSE 0 END) AS Trimester22,
       SUM(CASE WHEN x.ENROLLED = 2 AND x.PRENATAL = '3' THEN 1 ELSE 0 END) AS Trimester23,
       SUM(CASE WHEN x.ENROLLED = 2 AND x.PRENATAL = 'N' THEN 1 ELSE 0 END) AS Trimester2N,
       SUM(CASE WHEN x.ENROLLED = 3 AND x.PRENATAL = '1' THEN 1 ELSE 0 END) AS Trimester31,
       SUM(CASE WHEN x.ENROLLED = 3 AND x.PRENATAL = '2' THEN 1 ELSE 0 END) AS Trimester32,
       SUM(CASE WHEN x.ENROLLED = 3 AND x.PRENATAL = '3' THEN 1 ELSE 0 END) AS Trimester33,
       SUM(CASE WHEN x.ENROLLED = 3 AND x.PRENATAL = 'N' THEN 1 ELSE 0 END) AS Trimester3N,
       x.CYM AS ParticipationCYM
FROM (SELECT m.AGENCYID, m.RACEETHNICITY, strftime('%Y%m', m.CERTSTARTDATE) AS CYM,
             CASE WHEN julianday(m.CERTSTARTDATE) - julianday(g.LMPSTART) < 98 THEN 1
                  WHEN julianday(m.CERTSTARTDATE) - julianday(g.LMPSTART) < 196 THEN 2 ELSE 3 END AS ENROLLED,
             CASE WHEN g.NOPRENATALCARE = 'Y' OR length(trim(COALESCE(g.PRENATALCAREBEGANDATE, ''))) <> 6 THEN 'N'
                  WHEN julianday(substr(g.PRENATALCAREBEGANDATE, 3, 4) || '-' || substr(g.PRENATALCAREBEGANDATE, 1, 2) || '-01') - julianday(g.LMPSTART) < 98 THEN '1'
                  WHEN julianday(substr(g.PRENATALCAREBEGANDATE, 3, 4) || '-' || substr(g.PRENATALCAREBEGANDATE, 1, 2) || '-01') - julianday(g.LMPSTART) < 196 THEN '2'
                  ELSE '3' END AS PRENATAL
      FROM MEMBER m
      JOIN PREGNANCY g ON g.PREGNANCYID = (SELECT MAX(PREGNANCYID) FROM PREGNANCY WHERE STATEWICID = m.STATEWICID)
      WHERE m.WICSTATUS = 'P' AND m.CERTSTARTDATE IS NOT NULL AND g.LMPSTART IS NOT NULL) x
LEFT JOIN AGENCY a ON a.AGENCYID = x.AGENCYID
LEFT JOIN RACEETHNICITY r ON r.WICRACEETHNICITYCD = x.RACEETHNICITY
GROUP BY x.AGENCYID, a.NAME, a.STATECD, x.RACEETHNICITY, r.RACEDESCRIPTION, x.CYM;

-- PRIORITYPERWICSTATUS: Mapping/PriorityPerWicStatusItemMapping.vb
CREATE TABLE PRIORITYPERWICSTATUS (
    WICSTATUS varchar(1) NOT NULL,
    PRIORITY varchar(1) NOT NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (WICSTATUS, PRIORITY)
);

-- REFAGENCYCLINIC: Mapping/ClinicProgramReferenceListItemMapping.vb, Mapping/ClinicProgramReferenceMapping.vb
CREATE TABLE REFAGENCYCLINIC (
    REFAGENCYID int NOT NULL,
    ADDRESS varchar(50) NULL,
    AGENCYID varchar(3) NULL,
    SERVICESITEID varchar(3) NULL,
    CITY varchar(30) NULL,
    CONTACTNAME varchar(50) NULL,
    DESCRIPTION varchar(50) NULL,
    EMAILADDRESS varchar(100) NULL,
    REFERRALSTATECD varchar(2) NULL,
    STATECD varchar(2) NULL,
    TELEPHONE1 varchar(10) NULL,
    TELEPHONE2 varchar(10) NULL,
    ZIPCODE varchar(9) NULL,
    PRIMARY KEY (REFAGENCYID)
);

-- REFAGENCYLOCAL: Mapping/AgencyProgramReferenceMapping.vb
CREATE TABLE REFAGENCYLOCAL (
    REFAGENCYID int NOT NULL,
    DESCRIPTION varchar(50) NULL,
    AGENCYID varchar(3) NULL,
    ADDRESS varchar(50) NULL,
    CITY varchar(30) NULL,
    CONTACTNAME varchar(50) NULL,
    EMAILADDRESS varchar(100) NULL,
    REFERRALSTATECD varchar(2) NULL,
    STATECD varchar(2) NULL,
    TELEPHONE1 varchar(10) NULL,
    TELEPHONE2 varchar(10) NULL,
    ZIPCODE varchar(9) NULL,
    PRIMARY KEY (REFAGENCYID)
);

-- REFAGENCYSTATE: Mapping/StateProgramReferenceListItemMapping.vb, Mapping/StateProgramReferenceMapping.vb
CREATE TABLE REFAGENCYSTATE (
    REFAGENCYID int NOT NULL,
    ADDRESS varchar(50) NULL,
    CITY varchar(30) NULL,
    CONTACTNAME varchar(50) NULL,
    DESCRIPTION varchar(50) NULL,
    EMAILADDRESS varchar(100) NULL,
    REFERRALSTATECD varchar(2) NULL,
    STATECD varchar(2) NULL,
    TELEPHONE1 varchar(10) NULL,
    TELEPHONE2 varchar(10) NULL,
    ZIPCODE varchar(9) NULL,
    PRIMARY KEY (REFAGENCYID)
);

-- REFCONTACTAGENCY: Mapping/AgencyReferralContactMapping.vb
CREATE TABLE REFCONTACTAGENCY (
    STATEWICID varchar(8) NOT NULL,
    REFERRALDATE datetime NOT NULL,
    REFAGENCYID int NOT NULL,
    CERTSTARTDATE datetime NULL,
    AGENCYID varchar(3) NULL,
    SERVICESITEID varchar(3) NULL,
    STATELOCAL varchar(3) NOT NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (STATEWICID, REFERRALDATE, REFAGENCYID, STATELOCAL)
);

-- REFCONTACTCLINIC: Mapping/ClinicReferralContactMapping.vb
CREATE TABLE REFCONTACTCLINIC (
    STATEWICID varchar(8) NOT NULL,
    REFERRALDATE datetime NOT NULL,
    REFAGENCYID int NOT NULL,
    CERTSTARTDATE datetime NULL,
    AGENCYID varchar(3) NULL,
    SERVICESITEID varchar(3) NULL,
    STATELOCAL varchar(3) NOT NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (STATEWICID, REFERRALDATE, REFAGENCYID, STATELOCAL)
);

-- REFCONTACTSTATE: Mapping/StateReferralContactMapping.vb
CREATE TABLE REFCONTACTSTATE (
    STATEWICID varchar(8) NOT NULL,
    REFERRALDATE datetime NOT NULL,
    REFAGENCYID int NOT NULL,
    CERTSTARTDATE datetime NULL,
    AGENCYID varchar(3) NULL,
    SERVICESITEID varchar(3) NULL,
    STATELOCAL varchar(3) NOT NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (STATEWICID, REFERRALDATE, REFAGENCYID, STATELOCAL)
);

-- REFERRALCONTACT: Mapping/Mappings.ReferralsAndRiskFactors.vb
CREATE TABLE REFERRALCONTACT (
    STATEWICID varchar(8) NOT NULL,
    REFERRALDATE datetime NOT NULL,
    CERTSTARTDATE datetime NULL,
    AGENCYID varchar(3) NULL,
    SERVICESITEID varchar(3) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (STATEWICID, REFERRALDATE)
);

-- REFERRALCONTACTITEM: Mapping/Mappings.ReferralsAndRiskFactors.vb
CREATE TABLE REFERRALCONTACTITEM (
    STATEWICID varchar(8) NOT NULL,
    REFERRALDATE datetime NOT NULL,
    STATELOCAL varchar(1) NOT NULL,
    PROGRAMID int NOT NULL,
    ORGANIZATIONID int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (STATEWICID, REFERRALDATE, STATELOCAL, PROGRAMID)
);

-- RIGHTSESIGN: Mapping/SignatureMapping.vb
CREATE TABLE RIGHTSESIGN (
    RIGHTSESIGNID int NOT NULL,
    SIGNEDDTTM datetime NULL,
    CSIGNATURE text NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (RIGHTSESIGNID)
);

-- RISKFACTOR: Mapping/Mappings.ReferralsAndRiskFactors.vb
CREATE TABLE RISKFACTOR (
    CERTIFICATIONID int NOT NULL,
    RISKFACTORID varchar(6) NOT NULL,
    ASSIGNMENTMETHOD varchar(1) NULL,
    HIGHRISK varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    UPDATERECORD varchar(1) NULL,
    WICSTATUS varchar(1) NULL,
    AGECATEGORYID varchar(2) NULL,
    AMOUNTBREASTFEEDING varchar(1) NULL,
    AmountBreastfeeding2 varchar(1) NULL,
    PRIMARY KEY (CERTIFICATIONID, RISKFACTORID)
);

-- RISKFACTORREFERENCE: Mapping/RiskFactorReferenceMapping.vb
CREATE TABLE RISKFACTORREFERENCE (
    RISKFACTORID varchar(6) NOT NULL,
    WICSTATUS varchar(1) NOT NULL,
    AGECATEGORYID varchar(1) NOT NULL,
    AMOUNTBREASTFEEDING varchar(1) NOT NULL,
    PRIORITY varchar(1) NULL,
    HIGHRISK varchar(1) NULL,
    THRESHOLDID int NULL,
    DESCRIPTION varchar(60) NULL,
    ASSIGNMENTMETHOD varchar(1) NULL,
    FOODPACKAGEID int NULL,
    DFPPRIORITY varchar(1) NULL,
    DEFAULTASSESSMENT varchar(4000) NULL,
    DEFAULTPLAN varchar(4000) NULL,
    EFFECTIVEDATE datetime NULL,
    EXPIRATIONDATE datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    ASSIGNMENTRESTRICTION varchar(1) NULL,
    AmountBreastfeeding2 varchar(1) NOT NULL,
    PRIMARY KEY (RISKFACTORID, WICSTATUS, AGECATEGORYID, AMOUNTBREASTFEEDING, AmountBreastfeeding2)
);

-- RISKFACTORTHRESHOLD: Mapping/RiskFactorThresholdMapping.vb
CREATE TABLE RISKFACTORTHRESHOLD (
    THRESHOLDID int NOT NULL,
    ASSIGNMENTTYPE varchar(1) NOT NULL,
    OPERATIONPRIORITY int NOT NULL,
    FIELDNAME varchar(20) NULL,
    OPERATOR varchar(2) NULL,
    FIELDVALUE varchar(2) NULL,
    FIELDUNITS varchar(10) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    WHOFIELDVALUE varchar(2) NULL,
    PRIMARY KEY (THRESHOLDID, ASSIGNMENTTYPE, OPERATIONPRIORITY)
);

-- SMOKINGAMOUNT: Mapping/SmokingAmountMapping.vb
CREATE TABLE SMOKINGAMOUNT (
    SMOKINGAMOUNTID int NOT NULL,
    DESCRIPTION varchar(30) NULL,
    MINIMUM int NULL,
    MAXIMUM int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (SMOKINGAMOUNTID)
);

-- STATEPROGRAM: Mapping/StateProgramMapping.vb
CREATE TABLE STATEPROGRAM (
    STATEPROGRAMID int NOT NULL,
    NAME varchar(80) NULL,
    SORTVALUE int NULL,
    ACTIVE varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (STATEPROGRAMID)
);

-- STATEPROGRAMORGANIZATION: Mapping/StateProgramOrganizationMapping.vb
CREATE TABLE STATEPROGRAMORGANIZATION (
    STATEPROGRAMID int NOT NULL,
    ORGANIZATIONID int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (STATEPROGRAMID)
);

-- STATEUSECAPTION: Mapping/StateUseCaptionMapping.vb
CREATE TABLE STATEUSECAPTION (
    CAPTIONID int NOT NULL,
    DESCRIPTION varchar(50) NULL,
    ORDINALPOSITION int NULL,
    INUSE varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    REQUIRED varchar(3) NULL,
    DATERESET datetime NULL,
    PRIMARY KEY (CAPTIONID)
);

-- STATEUSECODE: Mapping/StateUseCodeMapping.vb
CREATE TABLE STATEUSECODE (
    VALUEID int NOT NULL,
    CAPTIONID int NULL,
    DESCRIPTION varchar(50) NULL,
    INUSE varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    SortValue int NULL,
    PRIMARY KEY (VALUEID)
);

-- TRANSFERHISTORY: Mapping/TransferHistoryMapping.vb
CREATE TABLE TRANSFERHISTORY (
    STATEWICID varchar(8) NOT NULL,
    EFFECTIVEDATE datetime NOT NULL,
    EFFECTIVETIME varchar(8) NOT NULL,
    FROMAGENCYID varchar(3) NULL,
    TOAGENCYID varchar(3) NULL,
    FROMSERVICESITEID varchar(3) NULL,
    TOSERVICESITEID varchar(3) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (STATEWICID, EFFECTIVEDATE, EFFECTIVETIME)
);

-- VACCINE: Mapping/VaccineMapping.vb
CREATE TABLE VACCINE (
    VACCINEID varchar(24) NOT NULL,
    SERIESID varchar(10) NULL,
    DESCRIPTION varchar(50) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (VACCINEID)
);

-- V_AddressLabels: Mapping/AddressLabelMapping.vb (055 ParticipantManager.GetAddressLabelsForMember/ForHousehold: the
-- address labels of benefit issuance (009 CheckProcess.GenerateAddressLabels) and of the on-site group (030
-- frmOnSiteGroup)). A view: each member by her own name with her household's mailing address and first telephone.
CREATE VIEW V_AddressLabels AS
SELECT m.STATEWICID, m.HOUSEHOLDID, h.MAILADDRESS AS MailAddress, h.MAILSTATE AS MailState, h.MAILZIP AS MailZip,
       h.MAILCITY AS MailCity, m.FIRSTNAME AS FirstName, m.LASTNAME AS LastName, m.MIDDLEINITIAL AS MiddleInitial,
       m.WICSTATUS AS WicStatus, m.SERVICESITEID AS ServiceSiteId, h.TELEPHONE1 AS Telephone
FROM MEMBER m
JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID;

-- V_AGENCYPROGRAM_LOCATION: Mapping/AgencyProgramLocationListItemMapping.vb (the agency programs a clinic program of
-- Programs may link to, by agency). In the product a view: each agency program with each agency it is offered in.
CREATE VIEW V_AGENCYPROGRAM_LOCATION AS
SELECT p.AGENCYPROGRAMID, p.NAME, l.AGENCYID, p.STATEPROGRAMID, p.SORTVALUE, p.ACTIVE, p.CREATEUSERID, p.CREATEDTTM,
       p.MODIFYUSERID, p.MODIFYDTTM
FROM AGENCYPROGRAM p
JOIN AGENCYPROGRAMLOCATION l ON l.AGENCYPROGRAMID = p.AGENCYPROGRAMID;

-- V_CertificationDueSummaryListItems (a view in the product; a table here): Mapping/CertificationDueSummaryListItemMapping.vb
CREATE TABLE V_CertificationDueSummaryListItems (
    AgencyId varchar(3) NULL,
    ServiceSiteId varchar(3) NULL,
    ServiceSiteName varchar(50) NULL,
    CertificationDueDate datetime NULL,
    CertWicStatus varchar(1) NULL
);

-- V_CERTIFICATIONNOTICE (a view in the product; a table here): Mapping/CertificationNoticeListItemMapping.vb
CREATE TABLE V_CERTIFICATIONNOTICE (
    STATEWICID varchar(8) NULL,
    AGENCYID varchar(3) NULL,
    AGENCYNAME varchar(50) NULL,
    ADJUNCTIVEELIGIBILITYPROOF varchar(2000) NULL,
    ALTAUTHREPNAME varchar(48) NULL,
    ALTAUTHREPNAME1 varchar(48) NULL,
    ALTAUTHREPNAME2 varchar(48) NULL,
    PRESUMPTIVEELIGIBILITYDATE datetime NULL,
    BLOODWORKDATE datetime NULL,
    CERTSTARTDATE datetime NULL,
    CERTEFFECTIVEDATE datetime NULL,
    CERTENDDATE datetime NULL,
    DATEOFBIRTH datetime NULL,
    EDUCATIONCONTACTS int NULL,
    EP int NULL,
    EXCEPTIONREASON varchar(135) NULL,
    GENDER varchar(1) NULL,
    HEMATOCRIT int NULL,
    HEMOGLOBIN int NULL,
    HOUSEHOLDSIZE int NULL,
    IDPROOF varchar(135) NULL,
    YEARLYAMOUNT int NULL,
    SCREENDATE datetime NULL,
    PROOFOFINCOME varchar(2000) NULL,
    HOMELESS varchar(1) NULL,
    MIGRANT varchar(1) NULL,
    LEAD int NULL,
    LENGTHEIGHTHS int NULL,
    LENGTHINCHES int NULL,
    MEASUREMENTDATE datetime NULL,
    CERTASSIGNEDPRIORITY varchar(1) NULL,
    RACEETHNICITYCODE varchar(3) NULL,
    RECEIVEDSERVICES varchar(2000) NULL,
    REFERREDSERVICES varchar(2000) NULL,
    RESIDENCYPROOF varchar(135) NULL,
    SERVICESITEID varchar(3) NULL,
    SERVICESITENAME varchar(50) NULL,
    TELEPHONE varchar(10) NULL,
    WEIGHTOUNCES int NULL,
    WEIGHTPOUNDS int NULL,
    RISKFACTORS varchar(2000) NULL,
    STATECODE varchar(3) NULL,
    ZIPCODE varchar(9) NULL,
    COUNTYCODE varchar(3) NULL,
    WICCATEGORY varchar(1) NULL
);

-- V_CERTIFICATION_INELIGIBILITY_NOTICES (a view in the product; a table here): Mapping/CertificationIneligibilityNoticeListItemMapping.vb
CREATE TABLE V_CERTIFICATION_INELIGIBILITY_NOTICES (
    Gender varchar(135) NULL,
    RaceEthnicity varchar(3) NULL,
    Income int NULL,
    ProofOfIncome varchar(135) NULL,
    FamilySize int NULL,
    IneligibilityReason varchar(135) NULL,
    FairHearingOfficerName varchar(135) NULL,
    CertIneligibleDate datetime NULL,
    AgencyId varchar(3) NULL,
    Name varchar(50) NULL,
    AgencyAddress varchar(50) NULL,
    AgencyZip varchar(9) NULL,
    AgencyTelephone varchar(30) NULL,
    HOUSEHOLDID varchar(8) NULL,
    HouseholdAddress varchar(50) NULL,
    HouseholdState varchar(2) NULL,
    HouseholdZip varchar(9) NULL,
    HouseholdCity varchar(30) NULL,
    FirstName varchar(20) NULL,
    LastName varchar(25) NULL,
    MiddleInitial varchar(1) NULL
);

-- V_CERT_SUMMARY: Mapping/CertificationSummaryListItemMapping.vb (055 ParticipantManager.GetCertificationSummaryListItems,
-- searched by the member's state WIC id: Print Participant Summary's certification periods). A view: each
-- certification of the member with its start, end and effective dates.
CREATE VIEW V_CERT_SUMMARY AS
SELECT CERTIFICATIONID, STATEWICID, CERTSTARTDATE AS STARTDATE, CERTENDDATE AS ENDDATE, CERTEFFECTIVEDATE FROM CERTCONTACT;

-- V_CHECKPICKUPLISTITEMS (a view in the product; a table here): Mapping/Mappings.vb
CREATE TABLE V_CHECKPICKUPLISTITEMS (
    ELDESTHOUSEHOLDMEMBERID varchar(8) NULL,
    STATEWICID varchar(8) NULL,
    CERTIFICATIONDUEDATE datetime NULL,
    LastCheckLastDateToUse datetime NULL,
    ServiceSiteId varchar(3) NULL,
    ServiceSiteName varchar(50) NULL,
    ServiceSiteAddress varchar(50) NULL,
    ServiceSiteCity varchar(30) NULL,
    ServiceSiteState varchar(2) NULL,
    ServiceSiteZip varchar(9) NULL,
    ServiceSiteTelephone varchar(20) NULL,
    HOUSEHOLDID varchar(8) NULL,
    HouseholdAddress varchar(50) NULL,
    HouseholdState varchar(2) NULL,
    HouseholdZip varchar(9) NULL,
    HouseholdCity varchar(30) NULL,
    TelephoneNo varchar(30) NULL,
    FirstName varchar(20) NULL,
    LastName varchar(25) NULL,
    MiddleInitial varchar(1) NULL,
    AgencyId varchar(3) NULL,
    AgencyName varchar(50) NULL,
    LeadMemberFirstName varchar(20) NULL,
    LeadMemberLastName varchar(25) NULL,
    LeadMemberMiddleInitial varchar(1) NULL,
    LeadMemberCertificationDueDate datetime NULL,
    LeadMemberLastCheckLastDateToUse datetime NULL,
    DATEOFBIRTH datetime NULL,
    WICSTATUS varchar(1) NULL,
    AMOUNTBREASTFEEDING varchar(1) NULL
);

-- V_CLIENTSUMMARYBYSERVICETYPE: Mapping/Mappings.vb ClientSummaryListItemMapping (055 ParticipantManager
-- GetClientSummaryByServiceType: P8 clinic Client Summary by Service Type, by agency, clinics and date). In the product a
-- view: by agency, clinic, day, WIC status and priority, the certifications made that day (CERTCONTACT effective that
-- day, not found ineligible): a member's first (initial) or a later one (subsequent); the food prescriptions that
-- changed a member's earlier one (FOODPRESCRIPTION, the member's clinic and current certification's priority); the
-- participants who picked up benefits (FOODINSTRUMENTSET issued that day).
CREATE VIEW V_CLIENTSUMMARYBYSERVICETYPE AS
SELECT t.AGENCYID AS AgencyId, t.DAY AS QualifyingDate, t.SERVICESITEID AS ServiceSiteId, s.SERVICESITENAME AS SERVICESITENAME,
       t.WICSTATUS AS CertWicStatus, t.PRIORITY AS CertAssignedPriority, SUM(t.INIT) AS InitialCertificationCount,
       SUM(t.SUBSEQ) AS SubSequentCertificationCount, SUM(t.FPCHANGE) AS FoodPrescriptionChange, SUM(t.PICKUP) AS CheckPickupCount
FROM (SELECT c.AGENCYID, c.SERVICESITEID, date(c.CERTEFFECTIVEDATE) || ' 00:00:00.000' AS DAY, c.CERTWICSTATUS AS WICSTATUS,
             c.CERTASSIGNEDPRIORITY AS PRIORITY,
             CASE WHEN p.CERTIFICATIONID IS NULL THEN 1 ELSE 0 END AS INIT, CASE WHEN p.CERTIFICATIONID IS NULL THEN 0 ELSE 1 END AS SUBSEQ,
             0 AS FPCHANGE, 0 AS PICKUP
      FROM CERTCONTACT c
      LEFT JOIN CERTCONTACT p ON p.CERTIFICATIONID = (SELECT MAX(p2.CERTIFICATIONID) FROM CERTCONTACT p2 WHERE p2.STATEWICID = c.STATEWICID
                AND p2.CERTIFICATIONID < c.CERTIFICATIONID AND p2.CERTEFFECTIVEDATE < '9999-12-31' AND p2.CERTINELIGIBLEDATE IS NULL)
      WHERE c.CERTEFFECTIVEDATE < '9999-12-31' AND c.CERTINELIGIBLEDATE IS NULL
      UNION ALL
      SELECT m.AGENCYID, m.SERVICESITEID, date(f.PRESCRIPTIONDATE) || ' 00:00:00.000', f.WICSTATUS, c.CERTASSIGNEDPRIORITY, 0, 0, 1, 0
      FROM FOODPRESCRIPTION f
      JOIN MEMBER m ON m.STATEWICID = f.STATEWICID
      LEFT JOIN CERTCONTACT c ON c.CERTIFICATIONID = m.CERTIFICATIONID
      WHERE EXISTS (SELECT 1 FROM FOODPRESCRIPTION f2 WHERE f2.STATEWICID = f.STATEWICID AND f2.PRESCRIPTIONDATE < f.PRESCRIPTIONDATE)
      UNION ALL
      SELECT x.AGENCYID, x.SERVICESITEID, x.DAY, x.WICSTATUS, x.PRIORITY, 0, 0, 0, 1
      FROM (SELECT DISTINCT fs.AGENCYID, fs.SERVICESITEID, date(fs.ISSUEDDATE) || ' 00:00:00.000' AS DAY, fs.WICSTATUS, fs.PRIORITY, fs.STATEWICID
            FROM FOODINSTRUMENTSET fs) x) t
LEFT JOIN SERVICESITE s ON s.AGENCYID = t.AGENCYID AND s.SERVICESITEID = t.SERVICESITEID
GROUP BY t.AGENCYID, t.DAY, t.SERVICESITEID, s.SERVICESITENAME, t.WICSTATUS, t.PRIORITY;

-- V_DICONTACT_ITEMS (a view in the product; a table here): Mapping/DietIntakeContactItemMapping.vb
CREATE TABLE V_DICONTACT_ITEMS (
    CONTACTDATE datetime NULL,
    AgeCategory varchar(30) NULL,
    agecategoryid varchar(1) NULL,
    Wicstatus varchar(1) NULL
);

-- V_DietIntakeContact (a view in the product; a table here): Mapping/DietIntakeMapping.vb
CREATE TABLE V_DietIntakeContact (
    STATEWICID varchar(8) NULL,
    CONTACTDATE datetime NULL,
    DIAGECATEGORYID int NULL,
    WICSTATUS varchar(1) NULL,
    CERTSTARTDATE datetime NULL,
    BFTIMESPERDAY int NULL,
    FORMULAOZSPERDAY int NULL,
    PLANNEDFEEDINGMETHOD varchar(2) NULL,
    EATINGNONFOODITEMS varchar(1) NULL,
    VITAMINS varchar(1) NULL,
    IRONSUPPLEMENTS varchar(1) NULL,
    SPECIALDIET varchar(1) NULL,
    REFERBFCOUNSELOR varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    AgeDescription varchar(30) NULL
);

-- V_Diet_FoodItems (a view in the product; a table here): Mapping/DietIntakeFoodCategoryMapping.vb
CREATE TABLE V_Diet_FoodItems (
    DIRECOMMENDATIONID int NULL,
    DIFOODCATEGORYID int NOT NULL,
    DIAGECATEGORYID int NOT NULL,
    RECOMMENDEDAMOUNT int NULL,
    FoodDescription varchar(50) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (DIFOODCATEGORYID, DIAGECATEGORYID)
);

-- V_Diet_Recommendations (a view in the product; a table here): Mapping/DietRecommendationMapping.vb
CREATE TABLE V_Diet_Recommendations (
    DIRECOMMENDATIONID int NULL,
    DIAGECATEGORYID int NOT NULL,
    RECOMMENDEDAMOUNT int NULL,
    Reported int NULL,
    FoodDescription varchar(50) NULL,
    StateWicId varchar(10) NULL,
    ContactDate datetime NULL,
    PRIMARY KEY (DIAGECATEGORYID)
);

-- V_EBTPARTICIPANT_LIST (a view in the product; a table here): ParticipantSearch.vb
CREATE TABLE V_EBTPARTICIPANT_LIST (
    EBTCARDPANNBR varchar(20) NULL
);

-- V_EBTPARTICIPANT_WITH_APPTS (a view in the product; a table here): ParticipantSearch.vb
CREATE TABLE V_EBTPARTICIPANT_WITH_APPTS (
    EBTCARDPANNBR varchar(20) NULL
);

-- V_ENROLLEES (a view in the product; a table here): Mapping/EnrolleesListItemMapping.ClassVersion.vb
CREATE TABLE V_ENROLLEES (
    STATECD varchar(2) NULL,
    COUNTY varchar(30) NULL,
    LEGALMUNICIPALITY varchar(30) NULL,
    COUNT int NULL
);

-- V_GETRISKFACTORLISTITEMS: Mapping/Mappings.ReferralsAndRiskFactors.vb (055 ParticipantManager.GetCertRiskFactorsListItems: the folder's
-- risk-factor tab (062 ctlRiskFactors), the VOC document). A view: each risk factor of a certification (RISKFACTOR)
-- with its description, from the reference row of the risk factor's WIC category where there is one.
CREATE VIEW V_GETRISKFACTORLISTITEMS AS
SELECT r.RISKFACTORID,
       (SELECT COALESCE(MAX(CASE WHEN rr.WICSTATUS = r.WICSTATUS THEN rr.DESCRIPTION END), MAX(rr.DESCRIPTION))
        FROM RISKFACTORREFERENCE rr WHERE rr.RISKFACTORID = r.RISKFACTORID) AS DESCRIPTION,
       r.CERTIFICATIONID
FROM RISKFACTOR r;

-- V_HouseholdAddressLabels: Mapping/HouseholdAddressLabelMapping.vb (055 ParticipantManager.GetHouseholdAddressLabels:
-- System Outputs > Labels, by clinic and WIC category). A view: each member with her household's mailing address and
-- first telephone, addressed to the household's authorized representative.
CREATE VIEW V_HouseholdAddressLabels AS
SELECT m.STATEWICID, m.HOUSEHOLDID, h.MAILADDRESS AS MailAddress, h.MAILSTATE AS MailState, h.MAILZIP AS MailZip,
       h.MAILCITY AS MailCity, h.AUTHREPFIRSTNAME AS FirstName, h.AUTHREPLASTNAME AS LastName,
       h.AUTHREPMIDDLEINITIAL AS MiddleInitial, m.WICSTATUS AS WicStatus, m.SERVICESITEID AS ServiceSiteId,
       h.TELEPHONE1 AS Telephone
FROM MEMBER m
JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID;

-- V_HOUSEHOLDMEMBERS: Mapping/HouseHoldMemberItemMapping.vb (055 ParticipantManager.GetOtherHouseHoldMembers: the
-- guided scripts' Work with Another Household Member after certifying, frmSelectOtherMember, the income screening's
-- copy to the household, scanned documents). In the product a view: each member with the household's authorized
-- representative, the WIC category as its description (WICSTATUS) and code, the clinic, and the dates of the
-- member's latest certification (the pending one while it is being made, else the current one; none for a member
-- never certified); a pregnant woman's weeks of gestation from the last menstrual period of her latest pregnancy.
-- The schema has no member marital status, education level, authorized-representative flag or proxies.
CREATE VIEW V_HOUSEHOLDMEMBERS AS
SELECT m.HOUSEHOLDID, m.STATEWICID,
       COALESCE(m.FIRSTNAME, '') + ' ' + COALESCE(m.LASTNAME, '') AS NAME,
       COALESCE(ws.Description, m.WICSTATUS) AS WICSTATUS, m.WICSTATUS AS WICSTATUSCODE,
       m.SERVICESITEID AS CLINICID, m.AGENCYID, c.CERTSTARTDATE, c.CERTEFFECTIVEDATE, c.CERTENDDATE, c.CERTTERMDATE,
       c.CERTINELIGIBLEDATE, m.DATEOFBIRTH,
       (SELECT CAST((julianday('now') - julianday(p.LMPSTART)) / 7 AS int) FROM PREGNANCY p
        WHERE p.STATEWICID = m.STATEWICID ORDER BY p.PREGRCDDATE DESC LIMIT 1) AS WEEKSGESTATION,
       m.INSURANCETYPE, m.MEDICALHOMEID, h.LANGUAGE1, CAST(NULL AS varchar(1)) AS MARITALSTATUS,
       CAST(NULL AS varchar(1)) AS EDUCATIONLEVEL, CAST(NULL AS varchar(1)) AS AUTHORIZEDREPRESENTATIVE,
       CAST(NULL AS varchar(1)) AS PROXY1, CAST(NULL AS varchar(1)) AS PROXY2,
       h.AUTHREPLASTNAME, h.AUTHREPFIRSTNAME, h.AUTHREPMIDDLEINITIAL, h.ALTREP1LASTNAME AS ALTAUTHREPLASTNAME,
       h.ALTREP1FIRSTNAME AS ALTAUTHREPFIRSTNAME, h.ALTREP1MIDDLEINITIAL AS ALTAUTHREPMIDDLEINITIAL,
       CAST(NULL AS varchar(1)) AS PROXYLASTNAME, CAST(NULL AS varchar(1)) AS PROXYFIRSTNAME,
       CAST(NULL AS varchar(1)) AS PROXYMIDDLEINITIAL
FROM MEMBER m
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
LEFT JOIN CERTCONTACT c ON c.CERTIFICATIONID = CASE WHEN m.PENDINGCERTIFICATIONID > 0 THEN m.PENDINGCERTIFICATIONID ELSE m.CERTIFICATIONID END
LEFT JOIN WICSTATUS ws ON ws.WICSTATUS = m.WICSTATUS;

-- V_LINK_MOTHER_TO_CHILDREN: Mapping/ParticipantLinkItemMapping.vb (055 ParticipantManager.GetPossibleChildren, the
-- infants a postpartum woman's infants dialog (062 frmAddInfantInfo) links, found by a birth date about her delivery date).
CREATE VIEW V_LINK_MOTHER_TO_CHILDREN AS
SELECT m.STATEWICID, m.HOUSEHOLDID, IFNULL(m.FIRSTNAME, '') || ' ' || IFNULL(m.LASTNAME, '') AS Name, m.DATEOFBIRTH
FROM MEMBER m WHERE m.WICSTATUS IN ('I', 'C');

-- V_LINK_CHILDREN_TO_MOTHER: Mapping/ParticipantLinkItemMapping.vb (055 ParticipantManager.GetPossibleMothers, the
-- mothers an infant's or child's link dialog (062 frmLinkedParticipant) offers, found by a DATEOFBIRTH about the
-- child's birth date): each woman with a postpartum record, her actual delivery date as DATEOFBIRTH.
CREATE VIEW V_LINK_CHILDREN_TO_MOTHER AS
SELECT m.STATEWICID, m.HOUSEHOLDID, IFNULL(m.FIRSTNAME, '') || ' ' || IFNULL(m.LASTNAME, '') AS Name, p.ACTDELIVDATE AS DATEOFBIRTH
FROM MEMBER m JOIN POSTPARTUM p ON p.STATEWICID = m.STATEWICID
WHERE p.ACTDELIVDATE IS NOT NULL;

-- V_HOWHEARD: Mapping/Mappings.ReferralsAndRiskFactors.vb ReferringAgencyListItemMapping (055 ParticipantManager.GetReferringAgencies: P8
-- state/CAS How Clients Heard About WIC, by agency, clinics and application date). In the product a view: the members
-- who applied, by agency, clinic, day of application and how their household heard of WIC (dictionary HOWHEARD), with
-- the agency's and clinic's names.
CREATE VIEW V_HOWHEARD AS
SELECT m.AGENCYID AS AGENCYID, a.NAME AS AGENCYNAME, m.SERVICESITEID AS CLINICID, s.SERVICESITENAME AS SERVICESITENAME,
       date(m.APPLICATIONDATE) || ' 00:00:00.000' AS APPLICATIONDATE, COALESCE(d.DESCRIPTION, h.HOWHEARDABOUTWIC) AS HOWHEARDABOUTWIC,
       COUNT(*) AS QUANTITY
FROM MEMBER m
JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
LEFT JOIN REFERENCEDICTIONARY d ON d.CATEGORY = 'HOWHEARD' AND d.EXTERNALID = h.HOWHEARDABOUTWIC
LEFT JOIN AGENCY a ON a.AGENCYID = m.AGENCYID
LEFT JOIN SERVICESITE s ON s.AGENCYID = m.AGENCYID AND s.SERVICESITEID = m.SERVICESITEID
WHERE m.APPLICATIONDATE IS NOT NULL
GROUP BY m.AGENCYID, a.NAME, m.SERVICESITEID, s.SERVICESITENAME, date(m.APPLICATIONDATE), COALESCE(d.DESCRIPTION, h.HOWHEARDABOUTWIC);

-- V_INELIGIBILITY (a view in the product; a table here): Mapping/IneligibleMemberListItemMapping.vb
CREATE TABLE V_INELIGIBILITY (
    SQLText varchar(747) NULL
);

-- V_INELIGIBILITYNOTICE: Mapping/IneligibilityNoticeMapping.vb (055 ParticipantManager.GetIneligibilityNotices: the
-- notice the guided script's Mark Applicant Ineligible (045 frmMarkApplicantIneligible) prints). A view: as
-- V_QUEUEDINELIGIBILITYNOTICE, for every member, queued or not, with the household size of the income screening whose
-- yearly amount it gives (the household's where the screening has none).
CREATE VIEW V_INELIGIBILITYNOTICE AS
SELECT a.ADDRESS AS ADDRESS, a.CITY AS AGENCYCITY, a.STATECD AS AGENCYSTATE, a.NAME AS AGENCYNAME,
       a.TELEPHONE AS AGENCYTELEPHONE, a.ZIPCODE AS AGENCYZIPCODE, a.FAIRHEARINGOFFICERNAME AS FAIRHEARINGOFFICERNAME,
       m.FIRSTNAME AS FIRSTNAME, m.GENDER AS GENDER, COALESCE(ic.HOUSEHOLDSIZE, h.HOUSEHOLDSIZE) AS HOUSEHOLDSIZE,
       ic.ANNUALAMOUNT AS YEARLYAMOUNT,
       c.CERTINELIGIBLEDATE AS CERTINELIGIBLEDATE, d.DESCRIPTION AS CERTINELIGIBLERESON, m.LASTNAME AS LASTNAME,
       h.MAILADDRESS AS MAILADDRESS, h.MAILCITY AS MAILCITY, h.MAILSTATE AS MAILSTATE, h.MAILZIP AS MAILZIP,
       m.MIDDLEINITIAL AS MIDDLEINITIAL, CAST(NULL AS varchar(3)) AS PROOFOFINCOME, m.RACEETHNICITY AS RACEETHNICITY,
       m.STATEWICID AS STATEWICID, h.TELEPHONE1 AS TELEPHONE, m.SERVICESITEID AS SERVICESITEID
FROM MEMBER m
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
LEFT JOIN AGENCY a ON a.AGENCYID = m.AGENCYID
LEFT JOIN CERTCONTACT c ON c.CERTIFICATIONID = (SELECT MAX(c2.CERTIFICATIONID) FROM CERTCONTACT c2
                                               WHERE c2.STATEWICID = m.STATEWICID AND c2.CERTINELIGIBLEDATE IS NOT NULL)
LEFT JOIN REFERENCEDICTIONARY d ON d.CATEGORY = 'RSNINELIG' AND d.EXTERNALID = c.CERTINELIGIBLEREASON
LEFT JOIN INCOMECONTACT ic ON ic.STATEWICID = m.STATEWICID
      AND ic.SCREENDATE = (SELECT MAX(i2.SCREENDATE) FROM INCOMECONTACT i2 WHERE i2.STATEWICID = m.STATEWICID);

-- v_BatchIssueDetails: 050 FoodInstrumentsManager.GetBatchIssueHistoryDetail (030 frmBatchIssueHistoryDetail, the Batch
-- Details of the Batch Issue History). A row per benefit the batch issued: its set's member, dates, serial number, void
-- date and reason code, confirmed the set's receipt date or 'Enter' while none is recorded; and a row per member the
-- batch could not issue to (BatchIssueError): benefit 0, confirmed blank, the error.
CREATE VIEW v_BatchIssueDetails AS
SELECT d.BatchIssueID, 0 AS Selected, fi.FOODINSTRUMENTID AS foodinstrumentid, fi.SERIALNO AS SerialNO,
       IFNULL(strftime('%m/%d/%Y', fi.VOIDEDDATE), '') AS voideddate, IFNULL(fi.VOIDREASON, '') AS voidreason,
       s.STATEWICID AS statewicid, m.HOUSEHOLDID AS householdid, strftime('%m/%d/%Y', s.FIRSTUSEDATE) AS Firstusedate,
       strftime('%m/%d/%Y', s.LASTUSEDATE) AS lastusedate, strftime('%m/%d/%Y', s.PRINTEDFDTU) AS printedFDTU,
       IFNULL(m.FIRSTNAME, '') || ' ' || IFNULL(m.LASTNAME, '') AS FullName,
       IFNULL(strftime('%m/%d/%Y', d.ReceivedDate), 'Enter') AS confirmed, '' AS ErrorTxt, s.FOODINSTRUMENTSETID AS FoodInstrumentSetId
FROM BatchIssueDetail d
INNER JOIN FOODINSTRUMENTSET s ON s.FOODINSTRUMENTSETID = d.FoodInstrumentSetID
INNER JOIN FOODINSTRUMENT fi ON fi.FOODINSTRUMENTSETID = s.FOODINSTRUMENTSETID
LEFT JOIN MEMBER m ON m.STATEWICID = s.STATEWICID
UNION ALL
SELECT e.BatchIssueID, 0, 0, '', '', '', e.StateWicID, IFNULL(m.HOUSEHOLDID, ''), '', '', '', IFNULL(m.FIRSTNAME, '') || ' ' || IFNULL(m.LASTNAME, ''),
       '', e.ErrorTxt, 0
FROM BatchIssueError e
LEFT JOIN MEMBER m ON m.STATEWICID = e.StateWicID;

-- V_MEMBER_ADDRESS_INFO: Mapping/MemberAddressInfoListItemMapping.vb (ParticipantManager.GetMemberAddress, the name and
-- mailing address the missed-appointment letters and address labels print). In the product a view: each member with the
-- household's mailing address and first telephone.
CREATE VIEW V_MEMBER_ADDRESS_INFO AS
SELECT m.AGENCYID, m.SERVICESITEID, m.HOUSEHOLDID, m.STATEWICID, m.FIRSTNAME, m.MIDDLEINITIAL, m.LASTNAME,
       RTRIM(IFNULL(m.FIRSTNAME, '') || ' ' || IFNULL(m.MIDDLEINITIAL, '')) || ' ' || IFNULL(m.LASTNAME, '') AS MEMBERNAME,
       h.MAILADDRESS, h.MAILCITY, h.MAILSTATE, h.MAILZIP, h.TELEPHONE1 AS TELEPHONE
FROM MEMBER m
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID;

-- V_MIDCERTIFICATION_ASSESSMENT_REPORT (a view in the product; a table here): Mapping/MidCertAssessmentReportListItemMapping.vb
CREATE TABLE V_MIDCERTIFICATION_ASSESSMENT_REPORT (
    GranteeId varchar(11) NULL,
    GranteeName varchar(50) NULL,
    AgencyId varchar(3) NULL,
    AgencyName varchar(50) NULL,
    ServiceSiteId varchar(3) NULL,
    ServiceSiteName varchar(50) NULL,
    WicStatus varchar(1) NULL,
    WicStatusDescription varchar(20) NULL,
    HouseHoldId varchar(8) NULL,
    StateWicId varchar(8) NULL,
    ParticipantName varchar(50) NULL,
    DateOfBirth datetime NULL,
    AuthRepName varchar(50) NULL,
    Telephone1 varchar(10) NULL,
    Telephone2 varchar(10) NULL,
    LastDateToUse datetime NULL,
    CertEffectiveDate datetime NULL,
    CertEndDate datetime NULL,
    MidCertDueDate datetime NULL,
    MidCertCompletedDate datetime NULL
);

-- V_NON_PARTICIPATION_REMINDER_NOTICES: Mapping/NonParticipationRemainderNoticeListItemMapping.vb (055
-- ParticipantManager.GetNonParticipationRemainderNoticeListItems: System Outputs > Documents > Non-participation
-- Reminder Notices (062 frmGenerateDocuments), letters and labels). A view: each terminated certification with its
-- member's name and categorical ineligibility date, the household's mailing address and language preference, the
-- member's agency and clinic.
CREATE VIEW V_NON_PARTICIPATION_REMINDER_NOTICES AS
SELECT c.CERTTERMDATE AS CertTermDate, m.CATEGORICALINELIGIBILITYDATE AS CategoricalineligibilityDate,
       m.AGENCYID AS AgencyId, a.NAME AS AgencyName, a.ADDRESS AS AgencyAddress, a.CITY AS AgencyCity,
       a.STATECD AS AgencyState, a.ZIPCODE AS AgencyZip, a.TELEPHONE AS AgencyTelephone,
       h.LANGUAGEPREFERENCE AS LanguagePreference, m.HOUSEHOLDID AS HouseholdId, h.MAILADDRESS AS HouseholdAddress,
       h.MAILSTATE AS HouseholdState, h.MAILZIP AS HouseholdZip, h.MAILCITY AS HouseholdCity, m.FIRSTNAME AS FirstName,
       m.LASTNAME AS LastName, m.MIDDLEINITIAL AS MiddleInitial, m.STATEWICID AS STATEWICID,
       m.SERVICESITEID AS SERVICESITEID, ss.SERVICESITENAME AS SERVICESITENAME, c.CERTTERMREASON AS CERTTERMREASON
FROM CERTCONTACT c
JOIN MEMBER m ON m.STATEWICID = c.STATEWICID
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
LEFT JOIN AGENCY a ON a.AGENCYID = m.AGENCYID
LEFT JOIN SERVICESITE ss ON ss.AGENCYID = m.AGENCYID AND ss.SERVICESITEID = m.SERVICESITEID
WHERE c.CERTTERMDATE IS NOT NULL;

-- V_PARTICIPANTINSURANCES (a view in the product; a table here): Mapping/participantinsurancelistitemmapping.vb
CREATE TABLE V_PARTICIPANTINSURANCES (
    AGENCYID varchar(3) NULL,
    SERVICESITEID varchar(3) NULL,
    SERVICESITENAME varchar(50) NULL,
    COUNTY varchar(30) NULL,
    INSTYPE varchar(30) NULL,
    CERTSTARTDATE datetime NULL,
    CERTENDDATE datetime NULL,
    TOTP int NULL,
    TOTI int NULL,
    TOTB int NULL,
    TOTC int NULL,
    TOTN int NULL
);

-- V_PARTICIPANTSUMMARY: Mapping/ParticipantSummaryListItemMapping.vb (Print Participant Summary, searched by the member
-- and the certification's start and end dates). A view: each certification of the member with her name, birth date,
-- the household's mailing address, county and first telephone, the alternate representative, the certification's
-- WIC category and priority.
CREATE VIEW V_PARTICIPANTSUMMARY AS
SELECT m.STATEWICID, m.HOUSEHOLDID, m.LASTNAME, m.FIRSTNAME, m.MIDDLEINITIAL, m.DATEOFBIRTH, c.CERTSTARTDATE,
       c.CERTEFFECTIVEDATE, c.CERTENDDATE, h.MAILADDRESS AS MailADDRESS, h.MAILSTATE AS MailState, h.MAILZIP AS MailZip,
       h.MAILCITY AS MailCity, h.COUNTYCD AS CountyCd, h.TELEPHONE1 AS Telephone1,
       TRIM(IFNULL(h.ALTREP1FIRSTNAME, '') || ' ' || IFNULL(h.ALTREP1LASTNAME, '')) AS AltAuthRepname,
       w.Description AS Description, c.CERTASSIGNEDPRIORITY AS CertAssignedPriority
FROM MEMBER m JOIN CERTCONTACT c ON c.STATEWICID = m.STATEWICID JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
LEFT JOIN WICSTATUS w ON w.WICSTATUS = c.CERTWICSTATUS;

-- V_PARTICIPANTSUMMARY_FOODINSTRUMENTS: Mapping/PrtFoodInstrumentListItemMapping.vb (Print Participant Summary, by
-- member and first-use dates). A view: each set of benefits issued to the member with its use dates and its count of
-- food instruments.
CREATE VIEW V_PARTICIPANTSUMMARY_FOODINSTRUMENTS AS
SELECT s.STATEWICID, COUNT(f.FOODINSTRUMENTID) AS TotalFoodInstruments, s.LASTUSEDATE AS LastUseDate, s.FIRSTUSEDATE AS FirstUseDate
FROM FOODINSTRUMENTSET s JOIN FOODINSTRUMENT f ON f.FOODINSTRUMENTSETID = s.FOODINSTRUMENTSETID
GROUP BY s.FOODINSTRUMENTSETID, s.STATEWICID, s.LASTUSEDATE, s.FIRSTUSEDATE;

-- V_PARTICIPANTSUMMARY_FOODPACKAGE: Mapping/PrtFoodPackageListItemMapping.vb (Print Participant Summary, by member and
-- prescription dates). A view: each item of the member's food prescriptions with its food item's description and unit.
CREATE VIEW V_PARTICIPANTSUMMARY_FOODPACKAGE AS
SELECT i.STATEWICID, i.PRESCRIPTIONDATE AS PrescriptionDate, f.DESCRIPTION AS Description, f.UNITOFMEASURE, i.ITEMQUANTITY
FROM FOODPRESCRIPTIONITEM i LEFT JOIN FOODITEM f ON f.FOODITEMID = i.FOODITEMID;

-- V_PARTICIPANTSUMMARY_GROUP_EDUCATION_TOPICS: Mapping/PrtGeTopicListItemMapping.vb (Print Participant Summary, by
-- member and contact dates). A view: each topic of the member's nutrition education contacts with its description.
CREATE VIEW V_PARTICIPANTSUMMARY_GROUP_EDUCATION_TOPICS AS
SELECT i.STATEWICID, i.CONTACTDATE AS ContactDate, i.TOPICCD AS TopicCD, t.DESCRIPTION AS Description, i.CONTACTMETHOD
FROM EDUCATIONCONTACTITEM i LEFT JOIN EDUCATIONTOPIC t
  ON t.TOPICCD = i.TOPICCD AND t.CONTACTMETHOD = i.CONTACTMETHOD AND t.CONTACTTYPE = i.CONTACTTYPE;

-- V_PARTICIPANTSUMMARY_HEIGHT_WEIGHT_BLOOD (a view in the product; a table here): Mapping/HeightWeightBloodWorkListItemMapping.vb
CREATE TABLE V_PARTICIPANTSUMMARY_HEIGHT_WEIGHT_BLOOD (
    StateWicId varchar(8) NULL,
    ResultDate datetime NULL,
    HemoGlobin decimal(18,2) NULL,
    HEMATOCRIT decimal(18,2) NULL,
    LEAD int NULL,
    EP int NULL,
    ExceptionReason varchar(1) NULL,
    MeasurementDate datetime NULL,
    LengthInches int NULL,
    Lengtheighths int NULL,
    WeightPounds int NULL,
    WeightOunces int NULL,
    ExceptionReasonDesc varchar(135) NULL,
    Stature varchar(100) NULL,
    WeightStaturePercentage varchar(20) NULL,
    HeightForAgePercent varchar(20) NULL,
    WeightForAgePercent varchar(20) NULL,
    BMI varchar(20) NULL,
    BMIPercentage varchar(20) NULL
);

-- V_PARTICIPANTSUMMARY_RISKFACTORS: Mapping/PrtRiskFactorListItemMapping.vb (Print Participant Summary, by member). A
-- view: each risk factor assigned at the member's certifications with the certification's dates and the risk factor's
-- description for its WIC category.
CREATE VIEW V_PARTICIPANTSUMMARY_RISKFACTORS AS
SELECT c.STATEWICID, r.RISKFACTORID AS RiskFactorId, r.WICSTATUS AS WicStatus, c.CERTSTARTDATE, c.CERTEFFECTIVEDATE,
       c.CERTENDDATE, (SELECT MIN(x.DESCRIPTION) FROM RISKFACTORREFERENCE x WHERE x.RISKFACTORID = r.RISKFACTORID) AS Description
FROM RISKFACTOR r JOIN CERTCONTACT c ON c.CERTIFICATIONID = r.CERTIFICATIONID;

-- V_PARTICIPANT_INVESTIGATION_RESULTS: Mapping/InvestigationResultListItemMapping.vb (ParticipantManager
-- .GetInvestigationResults by the first participant's WIC ID; 062 frmInvestigationResults, Duplicate Participant
-- Investigation Results). In the product a view: each pair of participants found enrolled twice
-- (DUPLICATEENROLLPARTICIPATION, which SaveInvestigationCode updates) with its agency's and clinic's names.
CREATE VIEW V_PARTICIPANT_INVESTIGATION_RESULTS AS
SELECT d.STATEWICID1 AS StateWICId1, d.HOUSEHOLDID1 AS HouseholdId1, d.LASTNAME1 AS LastName1, d.FIRSTNAME1 AS FirstName1,
       d.MIDDLEINITIAL1 AS MiddleInitial1, d.GENDER1 AS Gender1, d.DATEOFBIRTH1 AS DateOfBirth1, d.STATEWICID2 AS StateWICID2,
       d.HOUSEHOLDID2 AS HouseholdID2, d.LASTNAME2 AS LastName2, d.FIRSTNAME2 AS FirstName2, d.MIDDLEINITIAL2 AS MiddleInitial2,
       d.GENDER2 AS Gender2, d.DATEOFBIRTH2 AS DateOfBirth2, d.PARTICIPATIONCYM AS ParticipationCYM, d.PARTAGENCYID AS AgencyId,
       a.NAME AS AgencyName, d.PARTSERVICESITEID AS ServiceSiteId, s.SERVICESITENAME AS ServiceSiteName,
       d.PARTCYMLASTREPORTED AS PartCYMLastReported, d.PARTINVESTIGATIONCD AS InvestigationCode,
       d.PARTINVESTIGATIONDT AS InvestigationDate
FROM DUPLICATEENROLLPARTICIPATION d
LEFT JOIN AGENCY a ON a.AGENCYID = d.PARTAGENCYID
LEFT JOIN SERVICESITE s ON s.AGENCYID = d.PARTAGENCYID AND s.SERVICESITEID = d.PARTSERVICESITEID;

-- V_DUAL_ENROLLMENT: 044 Mapping/DualEnrollmentListItemMapping.vb (CaseLoadManager.GetDualEnrollmentItems by
-- DUALENROLLPRINTCYM, the Dual Enrollment entry of the state office report list). In the product a view: each pair of
-- participants found enrolled twice (DUPLICATEENROLLPARTICIPATION) with, for each side, the member's clinic, category,
-- current certification (CERTCONTACT), latest weight (ANTHROPCONTACT), household's authorized representative, address
-- and municipality, as GetDualPartcipationCasesItems reads the same pairs.
CREATE VIEW V_DUAL_ENROLLMENT AS
SELECT m1.AGENCYID AS AGENCYID1, a1.NAME AS AGENCYNAME1, m1.SERVICESITEID AS SERVICESITEID1, d.STATEWICID1 AS STATEWICID1,
       m1.WICSTATUS AS WICSTATUS1, c1.CERTSTARTDATE AS CERTSTARTDATE1, c1.CERTEFFECTIVEDATE AS CERTEFFECTIVEDATE1,
       m1.GENDER AS GENDER1, m1.DATEOFBIRTH AS DATEOFBIRTH1,
       CASE WHEN m1.WICSTATUS IN ('B', 'P', 'N') THEN '' ELSE IFNULL(m1.FOSTERPARENTS, '') END AS LIVFSTR1,
       an1.WEIGHTPOUNDS AS WEIGHTPOUNDS1, an1.WEIGHTOUNCES AS WEIGHTOUNCES1,
       d.LASTNAME1 AS LASTNAME1, d.FIRSTNAME1 AS FIRSTNAME1, d.MIDDLEINITIAL1 AS MIDDLEINITIAL1,
       h1.AUTHREPLASTNAME AS AUTHLASTNAME1, h1.AUTHREPFIRSTNAME AS AUTHFIRSTNAME1, h1.AUTHREPMIDDLEINITIAL AS AUTHMIDINIT1,
       h1.ADDRESS AS ADDRESS1, l1.NAME AS CITY1,
       m2.AGENCYID AS AGENCYID2, m2.SERVICESITEID AS SERVICESITEID2, d.STATEWICID2 AS STATEWICID2,
       m2.WICSTATUS AS WICSTATUS2, c2.CERTSTARTDATE AS CERTSTARTDATE2, c2.CERTEFFECTIVEDATE AS CERTEFFECTIVEDATE2,
       m2.GENDER AS GENDER2, m2.DATEOFBIRTH AS DATEOFBIRTH2,
       CASE WHEN m2.WICSTATUS IN ('B', 'P', 'N') THEN '' ELSE IFNULL(m2.FOSTERPARENTS, '') END AS LIVFSTR2,
       an2.WEIGHTPOUNDS AS POUNDS2, an2.WEIGHTOUNCES AS OUNCES2,
       d.LASTNAME2 AS LASTNAME2, d.FIRSTNAME2 AS FIRSTNAME2, d.MIDDLEINITIAL2 AS MIDDLEINITIAL2,
       h2.AUTHREPLASTNAME AS AUTHLASTNAME2, h2.AUTHREPFIRSTNAME AS AUTHFIRSTNAME2, h2.AUTHREPMIDDLEINITIAL AS AUTHMIDINIT2,
       h2.ADDRESS AS ADDRESS2, l2.NAME AS CITY2,
       d.DUALENROLLPRINTCYM AS DUALENROLLPRINTCYM
FROM DUPLICATEENROLLPARTICIPATION d
LEFT JOIN MEMBER m1 ON m1.STATEWICID = d.STATEWICID1
LEFT JOIN HOUSEHOLD h1 ON h1.HOUSEHOLDID = m1.HOUSEHOLDID
LEFT JOIN LOCALMUNICIPALITY l1 ON l1.LOCALMUNICIPALITYID = h1.LOCALMUNICIPALITYID
LEFT JOIN CERTCONTACT c1 ON c1.CERTIFICATIONID = m1.CERTIFICATIONID
LEFT JOIN ANTHROPCONTACT an1 ON an1.STATEWICID = d.STATEWICID1
     AND an1.MEASUREMENTDATE = (SELECT MAX(b.MEASUREMENTDATE) FROM ANTHROPCONTACT b WHERE b.STATEWICID = d.STATEWICID1)
LEFT JOIN MEMBER m2 ON m2.STATEWICID = d.STATEWICID2
LEFT JOIN HOUSEHOLD h2 ON h2.HOUSEHOLDID = m2.HOUSEHOLDID
LEFT JOIN LOCALMUNICIPALITY l2 ON l2.LOCALMUNICIPALITYID = h2.LOCALMUNICIPALITYID
LEFT JOIN CERTCONTACT c2 ON c2.CERTIFICATIONID = m2.CERTIFICATIONID
LEFT JOIN ANTHROPCONTACT an2 ON an2.STATEWICID = d.STATEWICID2
     AND an2.MEASUREMENTDATE = (SELECT MAX(b.MEASUREMENTDATE) FROM ANTHROPCONTACT b WHERE b.STATEWICID = d.STATEWICID2)
LEFT JOIN AGENCY a1 ON a1.AGENCYID = m1.AGENCYID;

-- V_PendingCertifications: Mapping/PendingCertificationListItemMapping.vb (055 ParticipantManager
-- GetPendingCertificationListItems: P8 clinic Pending Certifications Report, by agency and clinics). In the product a view:
-- each member whose certification is started and not finished (MEMBER.PENDINGCERTIFICATIONID, not found ineligible), its
-- start, the member's (or her household's) next appointment from today, the household's mailing address and first
-- telephone, the clinic and agency. IncomepleteReason has no source in the schema and stays empty.
CREATE VIEW V_PendingCertifications AS
SELECT m.STATEWICID AS STATEWICID, CAST(NULL AS varchar(35)) AS IncomepleteReason, c.CERTSTARTDATE AS CERTSTARTDATE,
       (SELECT MIN(ap.APPOINTMENTDATE) FROM APPOINTMENT ap WHERE (ap.STATEWICID = m.STATEWICID OR (ap.STATEWICID IS NULL AND ap.HOUSEHOLDID = m.HOUSEHOLDID))
        AND ap.APPOINTMENTDATE >= date('now', 'localtime')) AS AppointmentDate,
       s.SERVICESITENAME AS ServiceSiteName, m.SERVICESITEID AS ServiceSiteId, m.HOUSEHOLDID AS HOUSEHOLDID,
       h.MAILADDRESS AS HouseholdAddress, h.MAILSTATE AS HouseholdState, h.MAILZIP AS HouseholdZip, h.MAILCITY AS HouseholdCity,
       m.FIRSTNAME AS FirstName, m.LASTNAME AS LastName, m.MIDDLEINITIAL AS MiddleInitial, a.NAME AS AgencyName,
       m.AGENCYID AS AgencyId, h.TELEPHONE1 AS TelephoneNo
FROM MEMBER m
JOIN CERTCONTACT c ON c.CERTIFICATIONID = m.PENDINGCERTIFICATIONID
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
LEFT JOIN AGENCY a ON a.AGENCYID = m.AGENCYID
LEFT JOIN SERVICESITE s ON s.AGENCYID = m.AGENCYID AND s.SERVICESITEID = m.SERVICESITEID
WHERE c.CERTINELIGIBLEDATE IS NULL;

-- V_PENDING_TERMINATION_NOTICES: Mapping/PendingTerminationNoticeListItemMapping.vb (055 ParticipantManager
-- GetPendingTerminationNoticeListItems: Generate Documents > Official Notifications, by clinic and date). A view: each
-- participant still on the programme whose current certification is to end, on its end date ('Recertification Due'),
-- or earlier on the day she is no longer in her WIC category ('Categorically Ineligible'); the member, the household's
-- mailing address and the agency.
CREATE VIEW V_PENDING_TERMINATION_NOTICES AS
SELECT m.STATEWICID AS STATEWICID, p.PendingDate AS NOTICEPERIODSTARTDATE, p.PendingDate AS PendingTerminationDate,
       p.Reason AS PendingTerminationReason, m.SERVICESITEID AS ServiceSiteId, c.CERTIFICATIONID AS CertificationId,
       m.PENDINGCERTIFICATIONID AS PendingCertificationID, m.AGENCYID AS AgencyId, a.NAME AS AgencyName,
       a.ADDRESS AS AgencyAddress, a.ZIPCODE AS AgencyZip, a.TELEPHONE AS AgencyTelephone, a.CITY AS AgencyCity,
       a.STATECD AS AgencyState, m.HOUSEHOLDID AS HOUSEHOLDID, h.MAILADDRESS AS HouseholdAddress,
       h.MAILSTATE AS HouseholdState, h.MAILZIP AS HouseholdZip, h.MAILCITY AS HouseholdCity,
       m.FIRSTNAME AS FirstName, m.LASTNAME AS LastName, m.MIDDLEINITIAL AS MiddleInitial
FROM MEMBER m
JOIN CERTCONTACT c ON c.CERTIFICATIONID = m.CERTIFICATIONID
JOIN (SELECT m2.STATEWICID AS Id, 'Categorically Ineligible' AS Reason, m2.CATEGORICALINELIGIBILITYDATE AS PendingDate
      FROM MEMBER m2 JOIN CERTCONTACT c2 ON c2.CERTIFICATIONID = m2.CERTIFICATIONID
      WHERE m2.CATEGORICALINELIGIBILITYDATE IS NOT NULL AND m2.CATEGORICALINELIGIBILITYDATE < c2.CERTENDDATE
      UNION ALL
      SELECT m3.STATEWICID, 'Recertification Due', c3.CERTENDDATE
      FROM MEMBER m3 JOIN CERTCONTACT c3 ON c3.CERTIFICATIONID = m3.CERTIFICATIONID
      WHERE c3.CERTENDDATE IS NOT NULL AND (m3.CATEGORICALINELIGIBILITYDATE IS NULL OR m3.CATEGORICALINELIGIBILITYDATE >= c3.CERTENDDATE)) p
  ON p.Id = m.STATEWICID
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
LEFT JOIN AGENCY a ON a.AGENCYID = m.AGENCYID
WHERE (m.TERMINATED IS NULL OR m.TERMINATED <> 'Y') AND c.CERTTERMDATE IS NULL AND c.CERTINELIGIBLEDATE IS NULL;

-- V_MEMBER_TERMINATION_NOTICES: the termination notice of a member's certification (055 ParticipantManager, the
-- official notification of F11 searches it with PendingTerminationNoticeListItemMapping's columns): the
-- certification's termination date and reason (dictionary TERMREASON), the member, the household and the agency.
CREATE VIEW V_MEMBER_TERMINATION_NOTICES AS
SELECT m.STATEWICID AS STATEWICID, c.CERTTERMDATE AS NOTICEPERIODSTARTDATE, c.CERTTERMDATE AS PendingTerminationDate,
       d.DESCRIPTION AS PendingTerminationReason, m.SERVICESITEID AS ServiceSiteId, c.CERTIFICATIONID AS CertificationId,
       m.PENDINGCERTIFICATIONID AS PendingCertificationID, m.AGENCYID AS AgencyId, a.NAME AS AgencyName,
       a.ADDRESS AS AgencyAddress, a.ZIPCODE AS AgencyZip, a.TELEPHONE AS AgencyTelephone, a.CITY AS AgencyCity,
       a.STATECD AS AgencyState, m.HOUSEHOLDID AS HOUSEHOLDID, h.MAILADDRESS AS HouseholdAddress,
       h.MAILSTATE AS HouseholdState, h.MAILZIP AS HouseholdZip, h.MAILCITY AS HouseholdCity,
       m.FIRSTNAME AS FirstName, m.LASTNAME AS LastName, m.MIDDLEINITIAL AS MiddleInitial
FROM CERTCONTACT c
JOIN MEMBER m ON m.STATEWICID = c.STATEWICID
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
LEFT JOIN AGENCY a ON a.AGENCYID = m.AGENCYID
LEFT JOIN REFERENCEDICTIONARY d ON d.CATEGORY = 'TERMREASON' AND d.EXTERNALID = c.CERTTERMREASON
WHERE c.CERTTERMDATE IS NOT NULL;

-- V_QUEUEDINELIGIBILITYNOTICE: Mapping/Mappings.ReferralsAndRiskFactors.vb (055 ParticipantManager.GetIneligibilityNoticeListItems: Generate
-- Documents > Queued Ineligibility Notices, by clinic and the date the notice was queued). A view: each member whose
-- ineligibility notice is queued, with her latest certification found ineligible (date and reason, dictionary
-- RSNINELIG), the household's mailing address, telephone and size, her latest income screening's yearly amount and the
-- agency with its fair-hearing officer.
CREATE VIEW V_QUEUEDINELIGIBILITYNOTICE AS
SELECT a.ADDRESS AS ADDRESS, a.CITY AS AGENCYCITY, a.STATECD AS AGENCYSTATE, a.NAME AS AGENCYNAME,
       a.TELEPHONE AS AGENCYTELEPHONE, a.ZIPCODE AS AGENCYZIPCODE, a.FAIRHEARINGOFFICERNAME AS FAIRHEARINGOFFICERNAME,
       m.FIRSTNAME AS FIRSTNAME, m.GENDER AS GENDER, h.HOUSEHOLDSIZE AS HOUSEHOLDSIZE, ic.ANNUALAMOUNT AS YEARLYAMOUNT,
       c.CERTINELIGIBLEDATE AS CERTINELIGIBLEDATE, d.DESCRIPTION AS CERTINELIGIBLERESON, m.LASTNAME AS LASTNAME,
       h.MAILADDRESS AS MAILADDRESS, h.MAILCITY AS MAILCITY, h.MAILSTATE AS MAILSTATE, h.MAILZIP AS MAILZIP,
       m.MIDDLEINITIAL AS MIDDLEINITIAL, CAST(NULL AS varchar(3)) AS PROOFOFINCOME, m.RACEETHNICITY AS RACEETHNICITY,
       m.STATEWICID AS STATEWICID, h.TELEPHONE1 AS TELEPHONE, m.SERVICESITEID AS SERVICESITEID,
       m.QUEUEDINELIGIBILITYDATE AS QUEUEDINELIGIBILITYDATE, m.QUEUEDINELIGIBILITYNOTICE AS QUEUEDINELIGIBILITYNOTICE
FROM MEMBER m
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
LEFT JOIN AGENCY a ON a.AGENCYID = m.AGENCYID
LEFT JOIN CERTCONTACT c ON c.CERTIFICATIONID = (SELECT MAX(c2.CERTIFICATIONID) FROM CERTCONTACT c2
                                               WHERE c2.STATEWICID = m.STATEWICID AND c2.CERTINELIGIBLEDATE IS NOT NULL)
LEFT JOIN REFERENCEDICTIONARY d ON d.CATEGORY = 'RSNINELIG' AND d.EXTERNALID = c.CERTINELIGIBLEREASON
LEFT JOIN INCOMECONTACT ic ON ic.STATEWICID = m.STATEWICID
      AND ic.SCREENDATE = (SELECT MAX(i2.SCREENDATE) FROM INCOMECONTACT i2 WHERE i2.STATEWICID = m.STATEWICID)
WHERE m.QUEUEDINELIGIBILITYNOTICE = 'Y';

-- V_REFERRALS (a view in the product; a table here): Mapping/WicReferralListItemMapping.vb
CREATE TABLE V_REFERRALS (
    AGENCYID varchar(3) NULL,
    SERVICESITEID varchar(3) NULL,
    SERVICESITENAME varchar(50) NULL,
    REFERREDAGENCY varchar(50) NULL,
    REFERREDLEVEL varchar(1) NULL,
    REFERRALDATE datetime NULL,
    QUANTITY int NULL
);

-- V_REFERRAL_ITEMS: Mapping/Mappings.ReferralsAndRiskFactors.vb (ParticipantManager.GetReferralItems: WicSystemAdmin's program tree, the
-- participant's referrals). In the product a view: each referral program that Programs saves (ParticipantManager
-- SaveProgram), state, agency or clinic level, with its location and each organization it is offered by. A clinic
-- program's state program is its agency program's.
CREATE VIEW V_REFERRAL_ITEMS AS
SELECT 'S' AS ProgramLevel, p.STATEPROGRAMID AS StateProgramId, 0 AS AgencyProgramId, 0 AS ClinicProgramId,
       o.ORGANIZATIONID AS OrganizationId, p.ACTIVE AS ACTIVE, o.NAME AS OrganizationName, o.ADDRESS1 AS OrganizationAddress1,
       o.ADDRESS2 AS OrganizationAddress2, p.NAME AS ProgramName, CAST(NULL AS varchar(3)) AS AgencyId,
       CAST(NULL AS varchar(3)) AS CliniServiceSiteId, o.CITY AS City, o.STATECD AS StateCd, o.ZIPCODE AS ZipCode,
       o.TELEPHONE1 AS Telephone1, o.TELEPHONE2 AS Telephone2, o.EMAILADDRESS AS EmailAddress
FROM STATEPROGRAM p
LEFT JOIN STATEPROGRAMORGANIZATION po ON po.STATEPROGRAMID = p.STATEPROGRAMID
LEFT JOIN ORGANIZATION o ON o.ORGANIZATIONID = po.ORGANIZATIONID
UNION ALL
SELECT 'A', p.STATEPROGRAMID, p.AGENCYPROGRAMID, 0, o.ORGANIZATIONID, p.ACTIVE, o.NAME, o.ADDRESS1, o.ADDRESS2, p.NAME,
       l.AGENCYID, CAST(NULL AS varchar(3)), o.CITY, o.STATECD, o.ZIPCODE, o.TELEPHONE1, o.TELEPHONE2, o.EMAILADDRESS
FROM AGENCYPROGRAM p
LEFT JOIN AGENCYPROGRAMLOCATION l ON l.AGENCYPROGRAMID = p.AGENCYPROGRAMID
LEFT JOIN AGENCYPROGRAMORGANIZATION po ON po.AGENCYPROGRAMID = p.AGENCYPROGRAMID
LEFT JOIN ORGANIZATION o ON o.ORGANIZATIONID = po.ORGANIZATIONID
UNION ALL
SELECT 'C', COALESCE(a.STATEPROGRAMID, 0), CAST(p.AGENCYPROGRAMID AS int), CAST(p.CLINICPROGRAMID AS int), o.ORGANIZATIONID,
       p.ACTIVE, o.NAME, o.ADDRESS1, o.ADDRESS2, p.NAME, l.AGENCYID, l.SERVICESITEID, o.CITY, o.STATECD, o.ZIPCODE,
       o.TELEPHONE1, o.TELEPHONE2, o.EMAILADDRESS
FROM CLINICPROGRAM p
LEFT JOIN AGENCYPROGRAM a ON a.AGENCYPROGRAMID = p.AGENCYPROGRAMID
LEFT JOIN CLINICPROGRAMLOCATION l ON l.CLINICPROGRAMID = p.CLINICPROGRAMID
LEFT JOIN CLINICPROGRAMORGANIZATION po ON po.CLINICPROGRAMID = p.CLINICPROGRAMID
LEFT JOIN ORGANIZATION o ON o.ORGANIZATIONID = po.ORGANIZATIONID;
-- An online clinic's local reference data (053 LocalReferenceData.UpdateLocalTable) copies the view's rows it fetched
-- into the local database (delete, then insert each row): there the view already gives them from its program tables.
CREATE TRIGGER V_REFERRAL_ITEMS_DELETE INSTEAD OF DELETE ON V_REFERRAL_ITEMS BEGIN SELECT 1; END;
CREATE TRIGGER V_REFERRAL_ITEMS_INSERT INSTEAD OF INSERT ON V_REFERRAL_ITEMS BEGIN SELECT 1; END;

-- V_REFERRAL_CONTACT_LISTITEMS: Mapping/Mappings.ReferralsAndRiskFactors.vb (the referrals of a participant that the certification review
-- counts). In the product a view: each program a referral contact names (REFERRALCONTACTITEM) with the dates of its
-- contact and the program and organization of V_REFERRAL_ITEMS at the level of the item.
CREATE VIEW V_REFERRAL_CONTACT_LISTITEMS AS
SELECT c.STATEWICID AS StateWicId, c.REFERRALDATE AS ReferralDate, i.PROGRAMID AS ProgramId, c.CERTSTARTDATE AS CertStartDate,
       r.ProgramName AS ProgramName, i.ORGANIZATIONID AS OrganizationId, r.OrganizationName AS OrganizationName,
       r.OrganizationAddress1 AS Address1, r.OrganizationAddress2 AS Address2, r.City AS City, r.StateCd AS StateCd,
       i.STATELOCAL AS StateLocal, r.ZipCode AS ZipCode, r.Telephone1 AS Telephone1, r.Telephone2 AS Telephone2,
       r.EmailAddress AS EmailAddress, i.CREATEDTTM AS CreateDtTm, i.CREATEUSERID AS CreateUserId, i.MODIFYDTTM AS ModifyDtTm,
       i.MODIFYUSERID AS ModifyUserId
FROM REFERRALCONTACTITEM i
JOIN REFERRALCONTACT c ON c.STATEWICID = i.STATEWICID AND c.REFERRALDATE = i.REFERRALDATE
LEFT JOIN V_REFERRAL_ITEMS r ON r.ProgramLevel = i.STATELOCAL AND r.OrganizationId = i.ORGANIZATIONID
     AND (CASE i.STATELOCAL WHEN 'S' THEN r.StateProgramId WHEN 'A' THEN r.AgencyProgramId ELSE r.ClinicProgramId END) = i.PROGRAMID;

-- V_REFRRAL: Mapping/Mappings.ReferralsAndRiskFactors.vb (ParticipantManager.GetReferrals: the state office report list's Referrals from WIC to
-- Outside Agencies, by agency, clinics and referral dates): each program a referral contact of
-- the folder's Referrals tab names (REFERRALCONTACTITEM), with the agency and clinic the contact was made at and the
-- program's name at its level and the levels above it (a clinic program's state program is its agency program's).
CREATE VIEW V_REFRRAL AS
SELECT i.STATEWICID AS StateWicId, i.REFERRALDATE AS ReferralDate, c.AGENCYID AS AGENCYID, a.NAME AS AGENCYNAME,
       c.SERVICESITEID AS SERVICESITEID, i.STATELOCAL AS STATELOCAL, i.PROGRAMID AS ProgramId,
       COALESCE(sp.NAME, asp.NAME, csp.NAME) AS STATEPROGRAM, cp.NAME AS CLINICPROGRAM, COALESCE(ap.NAME, cap.NAME) AS AGENCYPROGRAM,
       ss.SERVICESITENAME AS SERVICESITENAME
FROM REFERRALCONTACTITEM i
JOIN REFERRALCONTACT c ON c.STATEWICID = i.STATEWICID AND c.REFERRALDATE = i.REFERRALDATE
LEFT JOIN AGENCY a ON a.AGENCYID = c.AGENCYID
LEFT JOIN SERVICESITE ss ON ss.AGENCYID = c.AGENCYID AND ss.SERVICESITEID = c.SERVICESITEID
LEFT JOIN STATEPROGRAM sp ON i.STATELOCAL = 'S' AND sp.STATEPROGRAMID = i.PROGRAMID
LEFT JOIN AGENCYPROGRAM ap ON i.STATELOCAL = 'A' AND ap.AGENCYPROGRAMID = i.PROGRAMID
LEFT JOIN STATEPROGRAM asp ON asp.STATEPROGRAMID = ap.STATEPROGRAMID
LEFT JOIN CLINICPROGRAM cp ON i.STATELOCAL = 'C' AND cp.CLINICPROGRAMID = i.PROGRAMID
LEFT JOIN AGENCYPROGRAM cap ON cap.AGENCYPROGRAMID = cp.AGENCYPROGRAMID
LEFT JOIN STATEPROGRAM csp ON csp.STATEPROGRAMID = cap.STATEPROGRAMID;

-- V_TERMINATION_NOTICES (a view in the product; a table here): Mapping/TerminationNoticeMapping.vb
CREATE TABLE V_TERMINATION_NOTICES (
    FirstName varchar(20) NULL,
    LastName varchar(25) NULL,
    MiddleInitial varchar(1) NULL,
    StateWicID varchar(8) NULL,
    Gender varchar(1) NULL,
    RACEETHNICITY varchar(3) NULL,
    MailAddress varchar(50) NULL,
    MailCity varchar(30) NULL,
    MailState varchar(2) NULL,
    MailZip varchar(9) NULL,
    TelePhone1 varchar(10) NULL,
    CertTermReason varchar(1) NULL,
    CERTIFICATIONID int NULL,
    CERTTERMDATE datetime NULL,
    FAIRHEARINGOFFICERNAME varchar(50) NULL,
    NAME varchar(50) NULL,
    ADDRESS varchar(50) NULL,
    CITY varchar(30) NULL,
    ZIPCODE varchar(9) NULL,
    FAIRHEARINGOFFICERTELEPHONE varchar(10) NULL,
    HouseholdId varchar(8) NULL,
    AgencyState varchar(2) NULL
);

-- V_UNSIGNED_CERTIFIED_PARTICIPANTS (a view in the product; a table here): Mapping/SignatureListItemMapping.vb
CREATE TABLE V_UNSIGNED_CERTIFIED_PARTICIPANTS (
    RIGHTSESIGNID varchar(255) NULL,
    PARTICIPANTNAME varchar(255) NULL,
    CERTIFICATIONID varchar(255) NULL
);

-- V_WAITINGLISTSUMMARY: the Waiting List Summary report (055 ParticipantManager.GetWaitingPriorities, all rows): the
-- applicants on the waiting list (WAITINGLIST, not removed) by their agency, clinic and waiting list priority, counted by
-- WIC status.
CREATE VIEW V_WAITINGLISTSUMMARY AS
SELECT m.AGENCYID, a.NAME AS AGENCYNAME, m.SERVICESITEID, ss.SERVICESITENAME, w.PRIORITY AS CERTASSIGNEDPRIORITY,
       SUM(CASE WHEN m.WICSTATUS = 'N' THEN 1 ELSE 0 END) AS TOTN, SUM(CASE WHEN m.WICSTATUS = 'B' THEN 1 ELSE 0 END) AS TOTB,
       SUM(CASE WHEN m.WICSTATUS = 'C' THEN 1 ELSE 0 END) AS TOTC, SUM(CASE WHEN m.WICSTATUS = 'P' THEN 1 ELSE 0 END) AS TOTP,
       SUM(CASE WHEN m.WICSTATUS = 'I' THEN 1 ELSE 0 END) AS TOTI
FROM WAITINGLIST w
JOIN MEMBER m ON m.STATEWICID = w.STATEWICID
JOIN AGENCY a ON a.AGENCYID = m.AGENCYID
JOIN SERVICESITE ss ON ss.AGENCYID = m.AGENCYID AND ss.SERVICESITEID = m.SERVICESITEID
WHERE w.REASONREMOVED IS NULL
GROUP BY m.AGENCYID, a.NAME, m.SERVICESITEID, ss.SERVICESITENAME, w.PRIORITY;

-- WAITINGLIST: Mapping/WaitingListMapping.vb
CREATE TABLE WAITINGLIST (
    STATEWICID varchar(8) NOT NULL,
    ADDEDDATE datetime NOT NULL,
    TIMEADDED varchar(1) NULL,
    CALLPLACED varchar(1) NULL,
    LETTERSENT varchar(1) NULL,
    APPLICATIONDATE datetime NULL,
    PRIORITY varchar(1) NULL,
    VOCDOCUMENT varchar(1) NULL,
    REASONREMOVED varchar(1) NULL,
    WICSTATUSSORTVALUE varchar(1) NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(10) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(10) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (STATEWICID, ADDEDDATE)
);

-- V_MONTHLY_TERMINATION_DETAIL: the Monthly Termination report's detail (044 CaseLoadManager.GetMonthlyTerminationDetailItems,
-- by agency, clinic and REPORTEDCYM, the yyyyMM of the termination): each terminated certification (CERTCONTACT with a
-- termination reason other than '0') with its member's name, its reason's description (dictionary TERMREASON) and its
-- agency's and clinic's names, as the summary (GetMonthlyTerminationSummaryItems) counts them.
CREATE VIEW V_MONTHLY_TERMINATION_DETAIL AS
SELECT c.AGENCYID, c.SERVICESITEID, c.CERTTERMREASON AS TERMREASON, IFNULL(r.DESCRIPTION, 'Unknown') AS TERMREASONDESC,
       strftime('%Y%m', c.CERTTERMDATE) AS REPORTEDCYM, m.FIRSTNAME, m.LASTNAME, c.STATEWICID, c.CERTWICSTATUS, c.CERTTERMDATE,
       ss.SERVICESITENAME AS ServiceSiteName, a.NAME AS Name
FROM CERTCONTACT c
JOIN AGENCY a ON a.AGENCYID = c.AGENCYID
JOIN SERVICESITE ss ON ss.AGENCYID = c.AGENCYID AND ss.SERVICESITEID = c.SERVICESITEID
LEFT JOIN REFERENCEDICTIONARY r ON r.CATEGORY = 'TERMREASON' AND r.EXTERNALID = c.CERTTERMREASON
JOIN MEMBER m ON m.STATEWICID = c.STATEWICID
WHERE c.CERTTERMDATE IS NOT NULL AND c.CERTTERMREASON <> '0';

-- V_NUTRITION_CONTACTS: the Nutrition Education Contacts report (044 CaseLoadManager.GetNutritionContactReportItems, by
-- agency, clinic and CERTENDDATE in the half year): each nutrition education contact (EDUCATIONCONTACT) with its member's
-- agency and clinic, its contact type's description (dictionary NETYPE; SortCode the type's code) and the end date of
-- the certification it was given in (CERTCONTACT of its CERTSTARTDATE), counted (1) under the member's WIC status of the
-- contact, a pregnant woman's by her trimester at the contact (weeks since her last menstrual period, else 40 less the
-- weeks to the expected delivery: up to 13, 14 to 27, 28 on).
CREATE VIEW V_NUTRITION_CONTACTS AS
SELECT n.AGENCYID, n.AGENCYNAME, n.SERVICESITEID, n.SERVICESITENAME, n.EDUCATIONCONTACTTYPE,
       CASE WHEN n.WICSTATUS = 'P' AND n.WEEKS < 14 THEN 1 ELSE 0 END AS CountPrenatalWomenTrimester1,
       CASE WHEN n.WICSTATUS = 'P' AND n.WEEKS >= 14 AND n.WEEKS < 28 THEN 1 ELSE 0 END AS CountPrenatalWomenTrimester2,
       CASE WHEN n.WICSTATUS = 'P' AND n.WEEKS >= 28 THEN 1 ELSE 0 END AS CountPrenatalWomenTrimester3,
       CASE WHEN n.WICSTATUS = 'N' THEN 1 ELSE 0 END AS CountNonBreastFed, CASE WHEN n.WICSTATUS = 'B' THEN 1 ELSE 0 END AS CountBreastFed,
       CASE WHEN n.WICSTATUS = 'I' THEN 1 ELSE 0 END AS CountInFants, CASE WHEN n.WICSTATUS = 'C' THEN 1 ELSE 0 END AS CountChildren,
       n.SortCode, n.CERTENDDATE
FROM (SELECT m.AGENCYID, a.NAME AS AGENCYNAME, m.SERVICESITEID, ss.SERVICESITENAME, IFNULL(t.DESCRIPTION, ec.CONTACTTYPE) AS EDUCATIONCONTACTTYPE,
             CAST(ec.CONTACTTYPE AS int) AS SortCode, c.CERTENDDATE, IFNULL(ec.WICSTATUS, m.WICSTATUS) AS WICSTATUS,
             (SELECT CASE WHEN p.LMPSTART IS NOT NULL THEN (julianday(ec.CONTACTDATE) - julianday(p.LMPSTART)) / 7
                          ELSE 40 - (julianday(p.EXPDELIVDATE) - julianday(ec.CONTACTDATE)) / 7 END
              FROM PREGNANCY p WHERE p.STATEWICID = ec.STATEWICID AND p.PREGRCDDATE <= ec.CONTACTDATE
              ORDER BY p.PREGRCDDATE DESC LIMIT 1) AS WEEKS
      FROM EDUCATIONCONTACT ec
      JOIN MEMBER m ON m.STATEWICID = ec.STATEWICID
      JOIN AGENCY a ON a.AGENCYID = m.AGENCYID
      JOIN SERVICESITE ss ON ss.AGENCYID = m.AGENCYID AND ss.SERVICESITEID = m.SERVICESITEID
      JOIN CERTCONTACT c ON c.STATEWICID = ec.STATEWICID AND c.CERTSTARTDATE = ec.CERTSTARTDATE
      LEFT JOIN REFERENCEDICTIONARY t ON t.CATEGORY = 'NETYPE' AND t.EXTERNALID = ec.CONTACTTYPE
      WHERE IFNULL(ec.NOSHOW, 'N') <> 'Y' AND IFNULL(ec.REFUSED, 'N') <> 'Y') n;

-- WLELIGIBILITYCRITERIA: Mapping/WaitingListEligibilityCriteriaMapping.vb
CREATE TABLE WLELIGIBILITYCRITERIA (
    WLEligibilityCriteriaID int NOT NULL,
    WLEligibilityProfileID int NULL,
    WICSTATUS varchar(1) NULL,
    PRIORITY int NULL,
    AGECATEGORYID varchar(1) NULL,
    EFFECTIVEDATE datetime NULL,
    EXPIRATIONDATE datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (WLEligibilityCriteriaID)
);

-- WLELIGIBILITYPROFILE: Mapping/WaitingListEligibilityProfileMapping.vb
CREATE TABLE WLELIGIBILITYPROFILE (
    WLEligibilityProfileID int NOT NULL,
    EFFECTIVEDATE datetime NULL,
    EXPIRATIONDATE datetime NULL,
    LOWESTUNSERVEDPRIORITY int NULL,
    VOCDOCUMENT varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (WLEligibilityProfileID)
);

-- WOMAN: Mapping/WomanMapping.vb
CREATE TABLE WOMAN (
    STATEWICID varchar(8) NOT NULL,
    LOWBIRTHWEIGHT varchar(1) NULL,
    PREMATUREBIRTH varchar(1) NULL,
    NEONATALDEATH varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    UPDATERECORD varchar(1) NULL,
    DIABETESMELLITUS varchar(1) NULL,
    GESTATIONALDIABETES varchar(1) NULL,
    PREECLAMPSIA varchar(1) NULL,
    PRIMARY KEY (STATEWICID)
);

-- ======== 056_WIC

-- DatabaseVersion: the versions of the database scripts applied (SecurityManager's update inserts a row a script);
-- a version's CreateDtTm is the date from which the growth statistics of the WHO apply (health notes, risk factors).
CREATE TABLE DatabaseVersion (
    Version varchar(20) NOT NULL,
    CreateDtTm datetime NULL,
    ModifyDtTm datetime NULL,
    PRIMARY KEY (Version)
);

-- ACCESSLEVEL: WIC/Security/Mapping/AccessLevelMapping.vb
CREATE TABLE ACCESSLEVEL (
    ACCESSLEVELID int NOT NULL,
    DESCRIPTION varchar(255) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (ACCESSLEVELID)
);

-- FEATURE: WIC/Security/Mapping/FeatureMapping.vb
CREATE TABLE FEATURE (
    FEATUREID int NOT NULL,
    DESCRIPTION varchar(255) NULL,
    FEATUREGROUP varchar(255) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FEATUREID)
);

-- LOCATION: WIC/Security/Mapping/LocationListItemMapping.vb
CREATE TABLE LOCATION (
    LocationID int NOT NULL,
    ServiceSiteID varchar(3) NULL,
    AgencyID varchar(3) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (LocationID)
);

-- V_BF_INVENTORY_DETAIL_REPORTLISTITEMS: WIC/Inventory/Mapping/BFInventoryConsignedReportListItemMapping.vb
-- (InventoryManager.GetBFInventoryConsignedReportListItems: the Breastfeeding Inventory Reports' consigned items, by
-- clinic, product and consigned date). In the product a view: each consignment of a product's stock to an inventory
-- location (INVENTORYCONSIGNEDTRANS: its date and units), with the units the location holds (INVENTORYCONSIGNED), the
-- product's manufacturer, brand and brand type and its sub class use and type with their dictionary descriptions (as
-- V_INVENTORY_DETAIL), and the location's agency and clinic (INVENTORYLOCATION > LOCATION > AGENCY, SERVICESITE).
CREATE VIEW V_BF_INVENTORY_DETAIL_REPORTLISTITEMS AS
SELECT m.NAME AS ManufacturerName, b.DESCRIPTION AS Brand, t.DESCRIPTION AS BrandType,
       p.SUBCLASSUSE AS SubClassUseCode, p.SUBCLASSTYPE AS SubClassUseType,
       COALESCE(su.DESCRIPTION, p.SUBCLASSUSE) AS SubClassUseDescription, COALESCE(st.DESCRIPTION, p.SUBCLASSTYPE) AS SubClassTypeDescription,
       p.PRODUCTID AS ProductId, ct.CONSIGNEDDTTM AS ConsignedDate, ct.QUANTITY AS ConsignedUnits,
       COALESCE(c.QUANTITY, 0) AS UnitsOnHand, l.AgencyID AS AgencyId, ag.NAME AS AgencyName,
       l.ServiceSiteID AS ServiceSiteId, ss.SERVICESITENAME AS ServiceSiteName
FROM INVENTORYCONSIGNEDTRANS ct
JOIN INVENTORY inv ON inv.INVENTORYID = ct.INVENTORYID
JOIN PRODUCT p ON p.PRODUCTID = inv.PRODUCTID
LEFT JOIN INVENTORYCONSIGNED c ON c.INVENTORYID = ct.INVENTORYID AND c.INVENTORYLOCATIONID = ct.INVENTORYLOCATIONID
JOIN INVENTORYLOCATION il ON il.INVENTORYLOCATIONID = ct.INVENTORYLOCATIONID
JOIN LOCATION l ON l.LocationID = il.LOCATIONID
LEFT JOIN AGENCY ag ON ag.AGENCYID = l.AgencyID
LEFT JOIN SERVICESITE ss ON ss.AGENCYID = l.AgencyID AND ss.SERVICESITEID = l.ServiceSiteID
LEFT JOIN MANUFACTURER m ON m.MANUFACTURERID = p.MANUFACTURERID
LEFT JOIN MANUFACTURERBRAND b ON b.MANUFACTURERBRANDID = p.MANUFACTURERBRANDID
LEFT JOIN MANUFACTURERBRANDTYPE t ON t.MANUFACTURERBRANDTYPEID = p.MANUFACTURERBRANDTYPEID
LEFT JOIN REFERENCEDICTIONARY su ON su.CATEGORY = 'INVPDCTSUBCLASSUSE' AND su.EXTERNALID = p.SUBCLASSUSE
LEFT JOIN REFERENCEDICTIONARY st ON st.CATEGORY = 'INVPDCTSUBCLASSTYPE' AND st.EXTERNALID = p.SUBCLASSTYPE;

-- MacAddress: WIC/Security/Mapping/MacAddressMapping.vb
CREATE TABLE MacAddress (
    MacAddressID int NOT NULL,
    Address varchar(17) NULL,
    PRIMARY KEY (MacAddressID)
);

-- PasswordDictionary: WIC/Security/Mapping/PasswordDictionaryWordMapping.vb
CREATE TABLE PasswordDictionary (
    PasswordDictionaryID int NOT NULL,
    DictionaryWord varchar(16) NULL,
    PRIMARY KEY (PasswordDictionaryID)
);

-- PasswordHistory: WIC/Security/Mapping/PasswordHistoryMapping.vb
CREATE TABLE PasswordHistory (
    PasswordHistoryID int IDENTITY(1,1) NOT NULL,
    UserID varchar(20) NULL,
    Password varchar(50) NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    PRIMARY KEY (PasswordHistoryID)
);

-- PERMISSION: WIC/Security/Mapping/PermissionMapping.vb
CREATE TABLE PERMISSION (
    PERMISSIONID int NOT NULL,
    ACCESSLEVELID int NULL,
    FEATUREID int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (PERMISSIONID)
);

-- REMOTEMACHINE: WIC/Security/Mapping/RemoteMachineMapping.vb
CREATE TABLE REMOTEMACHINE (
    MACHINEID varchar(100) NOT NULL,
    DESCRIPTION varchar(100) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    CONSIGNMENTBLOCKSIZE int NULL,
    CONSIGNMENTTHRESHOLD int NULL,
    FORCEDCHECKIN varchar(1) NULL,
    Approved varchar(1) NULL,
    PRIMARY KEY (MACHINEID)
);

-- Role: WIC/Security/Mapping/RoleMapping.vb, WIC/Security/Mapping/SystemRoleMapping.vb
CREATE TABLE Role (
    RoleID int NOT NULL,
    RoleName varchar(50) NULL,
    DESCRIPTION varchar(135) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (RoleID)
);

-- ROLEPERMISSION: WIC/Security/Mapping/RolePermissionMapping.vb
CREATE TABLE ROLEPERMISSION (
    PERMISSIONID int NOT NULL,
    ROLEID int NOT NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (PERMISSIONID, ROLEID)
);

-- SYSTEMACCESSLOG: WIC/Security/Mapping/AccessLogItemMapping.vb
CREATE TABLE SYSTEMACCESSLOG (
    LOGENTRYID int NOT NULL,
    AGENCYID varchar(3) NULL,
    SERVICESITEID varchar(3) NULL,
    USERID varchar(20) NULL,
    APPLICATIONSTART varchar(4) NULL,
    APPLICATIONEND varchar(4) NULL,
    DATEUSED datetime NULL,
    APPLICATIONNAME varchar(50) NULL,
    MACHINEID varchar(100) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (LOGENTRYID)
);

-- USERLOCATIONROLE: RALRIVEL/Security/Mapping/UserLocationRoleMapping.vb
CREATE TABLE USERLOCATIONROLE (
    LOCATIONID int NOT NULL,
    ROLEID int NOT NULL,
    USERID varchar(255) NOT NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (LOCATIONID, ROLEID, USERID)
);

-- V_ALLLOCATIONS: WIC/Security/Mapping/LocationMapping.vb (056 SecurityManager GetLocations / GetLocation, the
-- locations of the reference data: staffing assignments, Select Clinic, the food centers). A view: every location
-- (LOCATION, as Y1's clinic save adds it) with the agency's and the clinic's names and the clinic's checkout user, as
-- V_USERLOCATIONS without the user; the state office's location (the STATEOFFICEAGENCYID and STATEOFFICECLINICID
-- rules) is named by its clinic alone and is no clinic, every other one is "agency - clinic".
CREATE VIEW V_ALLLOCATIONS AS
SELECT l.LocationID, l.ServiceSiteID, l.AgencyID, a.NAME AS AgencyName, s.SERVICESITENAME AS ClinicName, s.CHECKOUTUSER AS CheckoutUser,
       CASE WHEN o.AgencyID IS NOT NULL THEN s.SERVICESITENAME ELSE a.NAME || ' - ' || s.SERVICESITENAME END AS LocationName,
       CASE WHEN o.AgencyID IS NOT NULL THEN 'N' ELSE 'Y' END AS LocationIsClinic
FROM LOCATION l
LEFT JOIN AGENCY a ON a.AGENCYID = l.AgencyID
LEFT JOIN SERVICESITE s ON s.AGENCYID = l.AgencyID AND s.SERVICESITEID = l.ServiceSiteID
LEFT JOIN (SELECT (SELECT VALUE FROM STATEBUSINESSRULES WHERE CATEGORYID = 'STATEOFFICEAGENCYID') AS AgencyID,
                  (SELECT VALUE FROM STATEBUSINESSRULES WHERE CATEGORYID = 'STATEOFFICECLINICID') AS ClinicID) o
       ON o.AgencyID = l.AgencyID AND o.ClinicID = l.ServiceSiteID;
-- An online login's local reference data (053 LocalReferenceData.UpdateLocalTable) copies the view's rows it fetched
-- into the local database (delete, then insert each row): there the view already gives them from its tables (the
-- catalogued Agency, ServiceSite and Location, copied there too).
CREATE TRIGGER V_ALLLOCATIONS_DELETE INSTEAD OF DELETE ON V_ALLLOCATIONS BEGIN SELECT 1; END;
CREATE TRIGGER V_ALLLOCATIONS_INSERT INSTEAD OF INSERT ON V_ALLLOCATIONS BEGIN SELECT 1; END;

-- V_CLINICLOCATIONS (a view in the product; a table here): WIC/Security/Mapping/ClinicListItemMapping.vb
CREATE TABLE V_CLINICLOCATIONS (
    AGENCYId varchar(3) NULL,
    SERVICESITENAME varchar(50) NULL,
    SERVICESITEID varchar(3) NULL,
    LOCATIONID int NULL
);

-- V_PERMISSIONS (a view in the product; a table here): WIC/Security/Mapping/PermissionListItemMapping.vb
CREATE TABLE V_PERMISSIONS (
    PERMISSIONID int NULL,
    ACCESSLEVELID int NULL,
    FEATUREID int NULL,
    FEATUREDESCRIPTION varchar(255) NULL,
    ACCESSDESCRIPTION varchar(255) NULL
);

-- V_ROLEPERMISSION (a view in the product; a table here): WIC/Security/Mapping/FeaturePermissionListItemMapping.vb
CREATE TABLE V_ROLEPERMISSION (
    PermissionID int NULL,
    AccessLevelID int NULL,
    FeatureID int NULL,
    FeatureDescription varchar(255) NULL,
    AccessDescription varchar(255) NULL,
    FeatureGroup varchar(255) NULL
);

-- V_STAFFINGASSIGNMENTS: WIC/Security/Mapping/UserLocationRoleItemMapping.vb; a user's staffing assignments
-- (USERLOCATIONROLE) with the clinic's and the role's names, which the user profile window lists and saves back.
CREATE VIEW V_STAFFINGASSIGNMENTS AS
SELECT r.USERID, r.LOCATIONID, s.SERVICESITENAME AS CLINICNAME, r.ROLEID, ro.RoleName AS ROLENAME
FROM USERLOCATIONROLE r
INNER JOIN LOCATION l ON l.LocationID = r.LOCATIONID
LEFT JOIN SERVICESITE s ON s.AGENCYID = l.AgencyID AND s.SERVICESITEID = l.ServiceSiteID
LEFT JOIN Role ro ON ro.RoleID = r.ROLEID;

-- V_USERLOCATIONS: WIC/Security/Mapping/UserLocationMapping.vb; the locations a user holds a role at
-- (USERLOCATIONROLE), with the agency's and the clinic's names (AGENCY, SERVICESITE), which the location picker shows,
-- and the clinic's checkout user.
CREATE VIEW V_USERLOCATIONS AS
SELECT DISTINCT l.LocationID, l.ServiceSiteID, l.AgencyID, a.NAME AS AgencyName, s.SERVICESITENAME AS ClinicName,
       r.USERID AS UserID, s.CHECKOUTUSER AS CheckoutUser
FROM LOCATION l
INNER JOIN USERLOCATIONROLE r ON r.LOCATIONID = l.LocationID
LEFT JOIN AGENCY a ON a.AGENCYID = l.AgencyID
LEFT JOIN SERVICESITE s ON s.AGENCYID = l.AgencyID AND s.SERVICESITEID = l.ServiceSiteID;

-- V_Roles: WIC/Security/SecurityManager.GetRoles; the roles a user holds at a location (USERLOCATIONROLE), as rows of
-- Role with the user and the location they are held by; a role no one holds is a row with neither (GetRoles leaves
-- the role mapping on this view, which GetRoleProfile then loads a role by).
CREATE VIEW V_Roles AS
SELECT r.RoleID, r.RoleName, r.DESCRIPTION, r.CREATEUSERID, r.CREATEDTTM, r.MODIFYUSERID, r.MODIFYDTTM,
       ulr.USERID AS UserId, ulr.LOCATIONID AS LocationId
FROM Role r
LEFT JOIN USERLOCATIONROLE ulr ON ulr.ROLEID = r.RoleID;

-- ======== 059_WICVendor

-- ABUSE: Mapping/AbuseMapping.vb
CREATE TABLE ABUSE (
    ABUSEID int NOT NULL,
    VENDORID varchar(6) NULL,
    MONITORAREAID varchar(3) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (ABUSEID)
);

-- ACTIONDATES: Mapping/ActionDateMapping.vb
CREATE TABLE ACTIONDATES (
    EVENTFOLLOWUPID int NOT NULL,
    DAYS int NULL,
    PRIMARY KEY (EVENTFOLLOWUPID)
);

-- APPEAL: Mapping/AppealMapping.vb
CREATE TABLE APPEAL (
    APPEALID int NOT NULL,
    VENDORID varchar(6) NULL,
    APPEALTYPE varchar(3) NULL,
    FILEDDATE datetime NULL,
    COMMENTS varchar(4000) NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (APPEALID)
);

-- APPLICANT: Mapping/ApplicantMapping.vb
CREATE TABLE APPLICANT (
    APPLICANTID int NOT NULL,
    VENDORID varchar(6) NULL,
    WAITINGLISTDATE datetime NULL,
    APPLICATIONSENTDATE datetime NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (APPLICANTID)
);

-- APPLICATIONRECEIVED: Mapping/ReceivedApplicationMapping.vb
CREATE TABLE APPLICATIONRECEIVED (
    APPLICATIONRECEIVEDID int NOT NULL,
    VENDORID varchar(6) NULL,
    POSTMARKFAXDATE datetime NULL,
    RECEIVEDDATE datetime NULL,
    COMPLETED varchar(1) NULL,
    RETURNEDUNDELIVERABLE varchar(1) NULL,
    RETURNEDREASON varchar(2) NULL,
    REASONINCOMPLETE varchar(2) NULL,
    NOTES varchar(4000) NULL,
    ACTIONDATE datetime NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (APPLICATIONRECEIVEDID)
);

-- APPOTHERQUESTIONRESPONSE: AppOtherQuestion.vb, Mapping/AppOtherQuestionWithCaptionMapping.vb
CREATE TABLE APPOTHERQUESTIONRESPONSE (
    FOLLOWUPACTIVITYID int NOT NULL,
    VENDORID varchar(6) NULL,
    VQSOTHERQUESTIONID int NULL,
    RESPONSE varchar(4000) NULL,
    PRIMARY KEY (FOLLOWUPACTIVITYID)
);

-- APPOTHERWICPROGRAMSERVED: AppOtherWicProgramServed.vb
CREATE TABLE APPOTHERWICPROGRAMSERVED (
    FOLLOWUPACTIVITYID int NOT NULL,
    PRIMARY KEY (FOLLOWUPACTIVITYID)
);

-- APPOWNER: AppOwner.vb
CREATE TABLE APPOWNER (
    FOLLOWUPACTIVITYID int NOT NULL,
    OWNERID int NOT NULL,
    VENDORID varchar(6) NULL,
    SALUTATION varchar(10) NULL,
    LASTNAME varchar(30) NULL,
    FIRSTNAME varchar(30) NULL,
    MIDDLEINITIAL varchar(1) NULL,
    ADDRESS1 varchar(50) NULL,
    ADDRESS2 varchar(50) NULL,
    CITY varchar(30) NULL,
    STATECODE varchar(2) NULL,
    ZIPCODE varchar(9) NULL,
    TELEPHONE varchar(10) NULL,
    SSN varchar(9) NULL,
    NONWICSTORESCOUNT varchar(5) NULL,
    WICSTORESCOUNT varchar(5) NULL,
    PRIMARY KEY (FOLLOWUPACTIVITYID, OWNERID)
);

-- APPSTOREHOURS: AppStoreHours.vb
CREATE TABLE APPSTOREHOURS (
    FOLLOWUPACTIVITYID int NOT NULL,
    PRIMARY KEY (FOLLOWUPACTIVITYID)
);

-- APPVENDOR: AppVendor.vb, a vendor as the application wizard keeps it (the columns of VENDOR, 059 VendorMapping, by
-- its follow-up activity).
CREATE TABLE APPVENDOR (
    FOLLOWUPACTIVITYID int NOT NULL,
    VENDORID varchar(6) NULL,
    TRADENAME varchar(50) NULL,
    STAMPNUMBER varchar(7) NULL,
    CURRENTSTATUS varchar(1) NULL,
    PEERGROUP int NULL,
    CORPORATEPARENTID int NULL,
    USERID varchar(20) NULL,
    OTHEROWNERSHIPSTRUCTUREID int NULL,
    HEALTHCOUNTYCD varchar(3) NULL,
    GROCERYSUPPLIERID int NULL,
    PHARMACYWHOLESALERID int NULL,
    MILKWHOLESALERID int NULL,
    FORMULAWHOLESALERID int NULL,
    CENSUSTRACT decimal(18,2) NULL,
    TELEPHONE varchar(10) NULL,
    DIRECTIONS varchar(4000) NULL,
    STORETYPEID int NULL,
    OPENREQUIREDHOURS varchar(1) NULL,
    FEDERALTAXNUMBER varchar(10) NULL,
    SQUAREFOOTAGE int NULL,
    CHECKOUTREGISTERS int NULL,
    CASHIERS int NULL,
    ELECTRONICSCANNERS varchar(1) NULL,
    RECOGNIZEWICFOODS varchar(1) NULL,
    ANNUALGROSSSALES int NULL,
    ANNUALFOODSALES decimal(18,2) NULL,
    ANNUALNONFOODSALES decimal(18,2) NULL,
    FSAUTHORIZATIONNUMBER varchar(15) NULL,
    APPLICATIONPENDING varchar(1) NULL,
    AUTHORIZATIONDATE datetime NULL,
    KOSHERFOODS varchar(1) NULL,
    HEALTHID varchar(8) NULL,
    EBT varchar(1) NULL,
    OWNERSHIPSTRUCTURE varchar(1) NULL,
    OTHEROWNERSHIPSTRUCTURE varchar(1) NULL,
    CURRENTAPPLICATION varchar(1) NULL,
    STATESALESTAXNUMBER varchar(15) NULL,
    BANKNAME varchar(50) NULL,
    BANKTRANSITNUMBER varchar(25) NULL,
    ACCOUNTNUMBER varchar(25) NULL,
    LASTSTATUSCHANGEDATE datetime NULL,
    CURRENTLYENROLLED varchar(1) NULL,
    DATEINITCONTRACT datetime NULL,
    CONTRACTSTARTDATE datetime NULL,
    CONTRACTENDDATE datetime NULL,
    FISCALYEARSTART datetime NULL,
    FISCALYEAREND datetime NULL,
    PENDINGDISQUALDATE datetime NULL,
    REINSTATEDATE datetime NULL,
    ANNUALWICFOODSALES int NULL,
    ANNUALNONWICFOODSALES int NULL,
    EMAILADDRESS varchar(100) NULL,
    FAXNBR varchar(10) NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    AREAID int NULL,
    ANNUALSNAPFOODSALES int NULL,
    CERTIFICATIONDATE datetime NULL,
    AnnualAlcoholSales int NULL,
    AnnualTobaccoSales int NULL,
    AnnualOtherNonWicSales int NULL,
    BankTelephone varchar(100) NULL,
    BankEmailAddress varchar(100) NULL,
    Above50PercentVendor varchar(1) NULL,
    APLTYPE varchar(10) NULL,
    PRIMARY KEY (FOLLOWUPACTIVITYID)
);

-- APPVENDORLAASSOCIATION: AppVendorAgency.vb
CREATE TABLE APPVENDORLAASSOCIATION (
    FOLLOWUPACTIVITYID int NOT NULL,
    PRIMARY KEY (FOLLOWUPACTIVITYID)
);

-- APPVENDORSSASSOCIATION: AppVendorClinicAssocation.vb
CREATE TABLE APPVENDORSSASSOCIATION (
    FOLLOWUPACTIVITYID int NOT NULL,
    PRIMARY KEY (FOLLOWUPACTIVITYID)
);

-- ClosingFollowupActivity: Mapping/ClosingFollowupActivityMapping.vb
CREATE TABLE ClosingFollowupActivity (
    OpeningTypeID int NOT NULL,
    ClosingTypeID int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    Type int NULL,
    PRIMARY KEY (OpeningTypeID)
);

-- COMPLAINT: Mapping/ComplaintMapping.vb
CREATE TABLE COMPLAINT (
    COMPLAINTID int NOT NULL,
    RECEIVEDDATE datetime NULL,
    INCIDENTDATE datetime NULL,
    COMPLAINTTYPEID int NULL,
    VENDORID varchar(6) NULL,
    HIGHRISK varchar(1) NULL,
    UPDATERECORD varchar(1) NULL,
    FOLLOWUPUSERID varchar(20) NULL,
    COMPLAINTDESCRIPTION varchar(4000) NULL,
    USERID varchar(20) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (COMPLAINTID)
);

-- COMPLAINTTYPE: Mapping/ComplaintTypeMapping.vb
CREATE TABLE COMPLAINTTYPE (
    COMPLAINTTYPEID int NOT NULL,
    DESCRIPTION varchar(60) NULL,
    SORTVALUE int NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    PRIMARY KEY (COMPLAINTTYPEID)
);

-- COMPLIANCEBUY: Mapping/ComplianceBuyMapping.vb
CREATE TABLE COMPLIANCEBUY (
    COMPLIANCEBUYID int NOT NULL,
    VENDORID varchar(6) NULL,
    PROGRAMCODE varchar(1) NULL,
    STATEWICID varchar(8) NULL,
    FIRSTNAME varchar(20) NULL,
    LASTNAME varchar(25) NULL,
    FIRSTDATETOUSE datetime NULL,
    LASTDATETOUSE datetime NULL,
    DATEOFBIRTH datetime NULL,
    AUTHREPLASTNAME varchar(25) NULL,
    AUTHREPFIRSTNAME varchar(20) NULL,
    AUTHREPMIDDLEINITIAL varchar(1) NULL,
    WICSTATUS varchar(1) NULL,
    AGENCYID varchar(3) NULL,
    SERVICESITEID varchar(3) NULL,
    ACTIONDATE datetime NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    HOUSEHOLDID varchar(8) NULL,
    ComplianceBuyInvestigatorID int NULL,
    ComplianceBuyPackageID int NULL,
    IssuanceFrequency varchar(1) NULL,
    PRIMARY KEY (COMPLIANCEBUYID)
);

-- COMPLIANCEBUYLISTCHECK: Mapping/ComplianceBuyListCheckMapping.vb
CREATE TABLE COMPLIANCEBUYLISTCHECK (
    COMPLIANCEBUYLISTID int NOT NULL,
    SERIALNO varchar(8) NOT NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (COMPLIANCEBUYLISTID, SERIALNO)
);

-- COMPLIANCEBUYPARTICIPANT: Mapping/ComplianceBuyParticipantMapping.vb
CREATE TABLE COMPLIANCEBUYPARTICIPANT (
    ComplianceBuyParticipantID int IDENTITY(1,1) NOT NULL,
    STATEWICID varchar(8) NOT NULL,
    FIRSTNAME varchar(20) NULL,
    MiddleInitial varchar(1) NULL,
    LASTNAME varchar(25) NULL,
    DATEOFBIRTH datetime NULL,
    WICSTATUS varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    HOUSEHOLDID varchar(8) NULL,
    ISEBT varchar(1) NULL,
    PRIMARY KEY (ComplianceBuyParticipantID)
);

-- ComplianceBuyInvestigator: the investigators who make compliance buys (059 VendorManager.GetComplianceBuyInvestigators
-- and SaveComplianceBuyInvestigators: Manage Compliance Buys, Compliance Investigators; COMPLIANCEBUY names one by its id).
CREATE TABLE ComplianceBuyInvestigator (
    ComplianceBuyInvestigatorID int IDENTITY(1,1) NOT NULL,
    FirstName varchar(20) NULL,
    MiddleInitial varchar(1) NULL,
    LastName varchar(25) NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDtTm datetime NULL,
    PRIMARY KEY (ComplianceBuyInvestigatorID)
);

-- ComplianceBuyPackages and ComplianceBuyPackageDetails: the benefit packages of compliance buys, each a list of food
-- distribution items with their quantity and benefit (059 VendorManager Get/Save/Update/DeleteComplianceBuyPackages).
CREATE TABLE ComplianceBuyPackages (
    PackageID int IDENTITY(1,1) NOT NULL,
    Name varchar(50) NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDtTm datetime NULL,
    PRIMARY KEY (PackageID)
);
CREATE TABLE ComplianceBuyPackageDetails (
    PackageID int NOT NULL,
    DistributionItemID int NOT NULL,
    Quantity int NULL,
    Instrument int NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL
);

-- CORPORATEPARENT: Mapping/CorporateParentMapping.vb
CREATE TABLE CORPORATEPARENT (
    CORPORATEPARENTID int NOT NULL,
    NAME varchar(50) NULL,
    TELEPHONE varchar(10) NULL,
    FEDERALTAXNUMBER varchar(10) NULL,
    USECORPPARENTBANKACCOUNT varchar(1) NULL,
    BANKNAME varchar(50) NULL,
    BANKTRANSITNUMBER varchar(25) NULL,
    BANKACCOUNTNUMBER varchar(25) NULL,
    HEADQUARTERID varchar(9) NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    EMAILADDRESS varchar(100) NULL,
    FAXNBR varchar(10) NULL,
    PRIMARY KEY (CORPORATEPARENTID)
);

-- CorrectiveAction: Mapping/CorrectiveActionMapping.vb
CREATE TABLE CorrectiveAction (
    CorrectiveActionID int NOT NULL,
    PlanDate datetime NULL,
    ExternalID varchar(10) NULL,
    VendorID varchar(6) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (CorrectiveActionID)
);

-- CorrectiveActionPlan: Mapping/CorrectiveActionPlanMapping.vb
CREATE TABLE CorrectiveActionPlan (
    CorrectiveActionPlanID int NOT NULL,
    PlanDate datetime NULL,
    Comments varchar(4000) NULL,
    VendorID varchar(6) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (CorrectiveActionPlanID)
);

-- DENIAL: Mapping/DenialMapping.vb
CREATE TABLE DENIAL (
    DENIALID int NOT NULL,
    VENDORID varchar(6) NULL,
    FINALDATE datetime NULL,
    FIRSTLETTERSENTDATE datetime NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (DENIALID)
);

-- DENIALREASON: Mapping/DenialReasonMapping.vb
CREATE TABLE DENIALREASON (
    DENIALID int NOT NULL,
    DENIALREASON varchar(3) NOT NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (DENIALID, DENIALREASON)
);

-- EducationalBuy: EbtManager.vb
CREATE TABLE EducationalBuy (
    EducationalBuyID int NOT NULL,
    VendorID varchar(6) NULL,
    EducationalBuyDate datetime NULL,
    FoodInstrumentID int NULL,
    StaffID varchar(20) NULL,
    Cashier varchar(50) NULL,
    NoteText varchar(4000) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (EducationalBuyID)
);

-- EVENT: Mapping/VendorEventMapping.vb
CREATE TABLE EVENT (
    EVENTID int NOT NULL,
    VENDORID varchar(6) NULL,
    UPDATERECORD varchar(1) NULL,
    DESCRIPTION varchar(70) NULL,
    STARTDATE datetime NULL,
    TYPE int NULL,
    SANCTIONPOINTS int NULL,
    USERID varchar(20) NULL,
    APPLYUPTO datetime NULL,
    ACTIONDATE datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    SUBTYPE int NULL,
    PRIMARY KEY (EVENTID)
);

-- EVENTRELATIONSHIP: Mapping/EventRelationshipMapping.vb
CREATE TABLE EVENTRELATIONSHIP (
    EVENTID int NOT NULL,
    FOLLOWUPACTIVITYID int NOT NULL,
    EVENTTYPE int NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (EVENTID, FOLLOWUPACTIVITYID)
);

-- FINALDISPOSITION: Mapping/FinalDispositionMapping.vb
CREATE TABLE FINALDISPOSITION (
    FINALDISPOSITIONID int NOT NULL,
    VENDORID varchar(6) NULL,
    FINALDISPOSITIONDATE datetime NULL,
    OUTCOME varchar(2) NULL,
    REMOVEDSANCTIONPOINTS varchar(1) NULL,
    POINTSREMOVED int NULL,
    COMMENTS varchar(4000) NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FINALDISPOSITIONID)
);

-- FINE: Mapping/FineMapping.vb
CREATE TABLE FINE (
    FINEID int NOT NULL,
    VENDORID varchar(6) NULL,
    RECEIVEDDATE datetime NULL,
    RECEIVEDAMOUNT int NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FINEID)
);

-- FIRSTDENIALLETTERRETURNED: Mapping/FirstDenialLetterReturnedMapping.vb
CREATE TABLE FIRSTDENIALLETTERRETURNED (
    FIRSTDENIALLETTERRETURNEDID int NOT NULL,
    VENDORID varchar(6) NULL,
    FIRSTLETTERRETURNDATE datetime NULL,
    FIRSTLETTERRETURNREASON varchar(3) NULL,
    SECONDLETTERSENTDATE datetime NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FIRSTDENIALLETTERRETURNEDID)
);

-- FOLLOWUPACTIVITY: Mapping/FollowupActivityMapping.vb
CREATE TABLE FOLLOWUPACTIVITY (
    FOLLOWUPACTIVITYID int NOT NULL,
    VENDORID varchar(6) NULL,
    STARTDATE datetime NULL,
    TYPE int NULL,
    SANCTIONPOINTS int NULL,
    ACTIONDATE datetime NULL,
    APPLYUPTO datetime NULL,
    USERID varchar(20) NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    DESCRIPTION varchar(70) NULL,
    SUBTYPE int NULL,
    PRIMARY KEY (FOLLOWUPACTIVITYID)
);

-- FOLLOWUPRELATIONSHIP: Mapping/FollowupRelationshipMapping.Vb
CREATE TABLE FOLLOWUPRELATIONSHIP (
    PARENTFOLLOWUPACTIVITYID int NOT NULL,
    CHILDFOLLOWUPACTIVITYID int NOT NULL,
    CHILDFOLLOWUPACTIVITYTYPE int NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (PARENTFOLLOWUPACTIVITYID, CHILDFOLLOWUPACTIVITYID)
);

-- HEARING: Mapping/HearingMapping.Vb
CREATE TABLE HEARING (
    HEARINGID int NOT NULL,
    VENDORID varchar(6) NULL,
    RESCHEDULED varchar(1) NULL,
    HEARINGDATE datetime NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (HEARINGID)
);

-- HighRiskAnalysisResults: Mapping/HighRiskAnalysisResultsMapping.vb
CREATE TABLE HighRiskAnalysisResults (
    HighRiskAnalysisResultsID int IDENTITY(1,1) NOT NULL,
    VendorID varchar(6) NULL,
    AnalysisDate datetime NULL,
    StartDate datetime NULL,
    EndDate datetime NULL,
    HighRiskScore varchar(1) NULL,
    TipAnalysis varchar(1) NULL,
    FiscalYear varchar(4) NULL,
    CreateUserID varchar(20) NULL,
    CreateDTTM datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDTTM datetime NULL,
    PRIMARY KEY (HighRiskAnalysisResultsID)
);

-- HighRiskAnalysisResultsDetails: Mapping/HighRiskAnalysisResultsDetailsMapping.vb
CREATE TABLE HighRiskAnalysisResultsDetails (
    HighRiskAnalysisResultsDetailsID int IDENTITY(1,1) NOT NULL,
    HighRiskAnalysisResultsID int NULL,
    HighRiskCriteriaID int NULL,
    AutoAssign varchar(1) NULL,
    Operator varchar(10) NULL,
    Value decimal(18,2) NULL,
    Factor decimal(18,2) NULL,
    Include varchar(1) NULL,
    RiskScore decimal(18,2) NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDtTm datetime NULL,
    PRIMARY KEY (HighRiskAnalysisResultsDetailsID)
);

-- HighRiskCriteria: Mapping/HighRiskCriteriaMapping.vb
CREATE TABLE HighRiskCriteria (
    HighRiskCriteriaID int NOT NULL,
    Name varchar(100) NULL,
    AutoAssign varchar(1) NULL,
    Operator varchar(10) NULL,
    Value decimal(18,2) NULL,
    Tip varchar(4) NULL,
    Factor decimal(18,2) NULL,
    Include varchar(1) NULL,
    SortOrder int NULL,
    Description varchar(1000) NULL,
    Description2 varchar(200) NULL,
    ValueFormat varchar(20) NULL,
    DefaultValue decimal(18,2) NULL,
    PRIMARY KEY (HighRiskCriteriaID)
);

-- HighRiskFiscalYearCriteria: the high-risk criteria a fiscal year's analysis was saved with (uspPreserveHighRiskFiscalYearCriteria,
-- read back by uspGetHighRiskFiscalYearCriteria).
CREATE TABLE HighRiskFiscalYearCriteria (
    FiscalYear varchar(4) NOT NULL,
    HighRiskCriteriaID int NOT NULL,
    Name varchar(100) NULL,
    AutoAssign varchar(1) NULL,
    Operator varchar(10) NULL,
    Value decimal(18,2) NULL,
    Tip varchar(4) NULL,
    Factor decimal(18,2) NULL,
    Include varchar(1) NULL,
    SortOrder int NULL,
    Description varchar(1000) NULL,
    Description2 varchar(200) NULL,
    ValueFormat varchar(20) NULL,
    DefaultValue decimal(18,2) NULL,
    PRIMARY KEY (FiscalYear, HighRiskCriteriaID)
);

-- HighRiskCriteriaVendorManualSet: Mapping/HighRiskCriteriaVendorManualSetMapping.vb
CREATE TABLE HighRiskCriteriaVendorManualSet (
    HighRiskCriteriaID int NOT NULL,
    VENDORID varchar(6) NOT NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (HighRiskCriteriaID, VENDORID)
);

-- VendorInvestigation, VendorInvestigationDetails, VendorInvestigationReferrals: a compliance investigation of a vendor, keyed
-- by its event's id, with the high-risk criteria it was opened on and where it was referred (059 VendorManager
-- .SaveVendorInvestigation / GetVendorInvestigation, dsVendorInvestigationRecords).
CREATE TABLE VendorInvestigation (
    VendorInvestigationID decimal(18,0) NOT NULL,
    VendorID varchar(6) NULL,
    DateInitiated datetime NULL,
    AnalysisStart datetime NULL,
    AnalysisEnd datetime NULL,
    Description varchar(4000) NULL,
    HighRiskScore decimal(18,4) NULL,
    InvestigationStatus varchar(20) NULL,
    ReferredOut varchar(1) NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDtTm datetime NULL,
    PRIMARY KEY (VendorInvestigationID)
);

CREATE TABLE VendorInvestigationDetails (
    VendorInvestigationDetailsID decimal(18,0) NULL,
    VendorInvestigationID decimal(18,0) NULL,
    WasAssignedBy varchar(1) NULL,
    HighRiskCriteriaID int NULL,
    OtherDescription varchar(200) NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDtTm datetime NULL,
    PRIMARY KEY (VendorInvestigationDetailsID)
);

CREATE TABLE VendorInvestigationReferrals (
    VendorInvestigationReferralID decimal(18,0) NULL,
    VendorInvestigationID decimal(18,0) NULL,
    ReferredTo varchar(50) NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDtTm datetime NULL,
    PRIMARY KEY (VendorInvestigationReferralID)
);
-- The investigation's keys are numeric as dsVendorInvestigationRecords reads them (GetVendorInvestigation merges the rows
-- into it); a detail's and a referral's key is the row's own number, as an identity, which the insert's SCOPE_IDENTITY reads.
CREATE TRIGGER VendorInvestigationDetailsKey AFTER INSERT ON VendorInvestigationDetails WHEN NEW.VendorInvestigationDetailsID IS NULL
BEGIN UPDATE VendorInvestigationDetails SET VendorInvestigationDetailsID = NEW.rowid WHERE rowid = NEW.rowid; END;
CREATE TRIGGER VendorInvestigationReferralsKey AFTER INSERT ON VendorInvestigationReferrals WHEN NEW.VendorInvestigationReferralID IS NULL
BEGIN UPDATE VendorInvestigationReferrals SET VendorInvestigationReferralID = NEW.rowid WHERE rowid = NEW.rowid; END;

-- INTERVIEWEDREP: Mapping/InterviewedRepMapping.vb
CREATE TABLE INTERVIEWEDREP (
    INTERVIEWEDREPID int NOT NULL,
    MONITORINGVISITID int NOT NULL,
    TITLE varchar(20) NULL,
    FIRSTNAME varchar(20) NULL,
    LASTNAME varchar(25) NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (INTERVIEWEDREPID, MONITORINGVISITID)
);

-- InvAudit: Mapping/InvAuditMapping.vb (InvAuditID an Identity: a new row is given its number by the database)
CREATE TABLE InvAudit (
    InvAuditID int IDENTITY(1,1) NOT NULL,
    FirstVisit varchar(1) NULL,
    UserId varchar(20) NULL,
    AuditDate datetime NULL,
    Deliveries varchar(100) NULL,
    Deposits varchar(100) NULL,
    LastDepositDate datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    EventID int NULL,
    VENDORID varchar(6) NULL,
    CompletedDate datetime NULL,
    CompletedFollowupID int NULL,
    UseUPC varchar(1) NULL,
    PRIMARY KEY (InvAuditID)
);

-- InvAuditEntry: Mapping/InvAuditEntryMapping.vb (InvAuditEntryID an Identity: a new row is given its number by the database)
CREATE TABLE InvAuditEntry (
    InvAuditEntryID int IDENTITY(1,1) NOT NULL,
    InvAuditID int NULL,
    DistributionItemID int NULL,
    UPCCode varchar(20) NULL,
    Price decimal(18,2) NULL,
    ShelfCnt int NULL,
    StorageCnt int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (InvAuditEntryID)
);

-- InvAuditFI: Mapping/InvAuditFIMapping.vb (InvAuditFIID an Identity: a new row is given its number by the database)
CREATE TABLE InvAuditFI (
    InvAuditFIID int IDENTITY(1,1) NOT NULL,
    InvAuditID int NULL,
    SerialNo varchar(8) NULL,
    RecType int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (InvAuditFIID)
);

-- InvAuditInvoice: Mapping/InvAuditInvoiceMapping.vb (InvAuditInvoiceID an Identity: a new line is given its number by the database)
CREATE TABLE InvAuditInvoice (
    InvAuditInvoiceID int IDENTITY(1,1) NOT NULL,
    InvAuditID int NULL,
    DistributionItemID int NULL,
    UPCCode varchar(20) NULL,
    Wholesaler varchar(25) NULL,
    QtyReceived int NULL,
    UnitPrice decimal(18,2) NULL,
    Comments varchar(200) NULL,
    DateReceived datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (InvAuditInvoiceID)
);

-- LETTER: Mapping/LetterMapping.vb
CREATE TABLE LETTER (
    LETTERID int NOT NULL,
    VENDORID varchar(6) NULL,
    DESCRIPTION varchar(70) NULL,
    LETTERTYPE varchar(3) NULL,
    MANUALLYGENERATED varchar(1) NULL,
    UPDATERECORD varchar(1) NULL,
    ACTIONDATE datetime NULL,
    FILENAME varchar(35) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (LETTERID)
);

-- MAILMERGEFIELDS: Mapping/MailMergeFieldsMapping.vb
CREATE TABLE MAILMERGEFIELDS (
    ALIAS varchar(100) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL
);

-- MONITORAREA: Mapping/MonitorAreaMapping.vb
CREATE TABLE MONITORAREA (
    MONITORAREAID varchar(3) NOT NULL,
    DESCRIPTION varchar(135) NULL,
    SORTVALUE int NULL,
    ACTIVE varchar(1) NULL,
    VIOLATIONTYPEID varchar(3) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (MONITORAREAID)
);

-- MONITORINGAREA: Mapping/MonitoringAreaMapping.vb
CREATE TABLE MONITORINGAREA (
    MONITORINGVISITID int NOT NULL,
    DESCRIPTIONCODE varchar(3) NOT NULL,
    RESULTSOK varchar(1) NULL,
    ABUSENOTED varchar(1) NULL,
    TECHNICALASSISTANCE varchar(1) NULL,
    NOTAUDITED varchar(1) NULL,
    SEENOTES varchar(1) NULL,
    OUTCOMEDESCRIBED varchar(1) NULL,
    OUTCOMEOBSERVED varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    VIOLATIONID int NULL,
    ABUSEID int NULL,
    ViolationFound varchar(1) NULL,
    PRIMARY KEY (MONITORINGVISITID, DESCRIPTIONCODE)
);

-- MONITORINGVISITSCHEDULE: a vendor's monitoring visit planned for a date and a monitor (059 dsMonitoringVisit;
-- VendorList's Manage Monitoring Visits, through uspVendorSaveScheduledMonitoringVisits and
-- uspVendorGetScheduledMonitoringVisit); its SCHEDULEID is the ID of the visit's event or follow-up.
CREATE TABLE MONITORINGVISITSCHEDULE (
    SCHEDULEID int NOT NULL,
    PARENTID int NULL,
    VENDORID varchar(6) NULL,
    MONITORRESOURCEID int NULL,
    DATESCHEDULED datetime NULL,
    EVENTTYPEID int NULL,
    OCCURENCEDATE datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (SCHEDULEID)
);

-- MONITORINGVISIT: Mapping/MonitoringVisitMapping.vb
CREATE TABLE MONITORINGVISIT (
    MONITORINGVISITID int NOT NULL,
    VENDORID varchar(6) NULL,
    MonitorResourceID int NULL,
    VISITDATE datetime NULL,
    RECOMMENDCOMPBUY varchar(1) NULL,
    PHYSICALLYONSITE varchar(1) NULL,
    COMMENTS varchar(4000) NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    APPLYHIGHRISKCRITERIA varchar(1) NULL,
    HIGHRISKCRITERIAID int NULL,
    PRIMARY KEY (MONITORINGVISITID)
);

-- MONITORINGVISITREASON: Mapping/MonitoringVisitReasonMapping.vb
CREATE TABLE MONITORINGVISITREASON (
    MONITORINGVISITID int NOT NULL,
    REASONCODE varchar(3) NOT NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (MONITORINGVISITID, REASONCODE)
);

-- OTHEROWNERSHIPSTRUCTURE: Mapping/OtherOwnershipStructureMapping.vb
CREATE TABLE OTHEROWNERSHIPSTRUCTURE (
    OTHEROWNERSHIPSTRUCTUREID int NOT NULL,
    DESCRIPTION varchar(50) NULL,
    PRIMARY KEY (OTHEROWNERSHIPSTRUCTUREID)
);

-- OTHERQUESTIONRESPONSE: Mapping/OtherQuestionMapping.vb
CREATE TABLE OTHERQUESTIONRESPONSE (
    VENDORID varchar(6) NOT NULL,
    VQSOTHERQUESTIONID int NULL,
    RESPONSE varchar(4000) NULL,
    SURVEYID int NULL,
    PRIMARY KEY (VENDORID)
);

-- OTHERWICPROGRAM: Mapping/OtherWicProgramMapping.vb
CREATE TABLE OTHERWICPROGRAM (
    OTHERWICPROGRAMID int NOT NULL,
    NAME varchar(60) NULL,
    ADDRESS1 varchar(50) NULL,
    ADDRESS2 varchar(50) NULL,
    CITY varchar(30) NULL,
    STATECD varchar(2) NULL,
    ZIPCODE varchar(9) NULL,
    TELEPHONE1 varchar(10) NULL,
    TELEPHONE2 varchar(10) NULL,
    EMAILADDRESS varchar(100) NULL,
    CONTACTNAME varchar(50) NULL,
    SORTVALUE int NULL,
    ACTIVE varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (OTHERWICPROGRAMID)
);

-- OTHERWICPROGRAMSERVED: Mapping/OtherWicProgramsServedListItemMapping.vb
CREATE TABLE OTHERWICPROGRAMSERVED (
    VENDORID varchar(6) NOT NULL,
    OTHERWICPROGRAMID int NOT NULL,
    PRIMARY KEY (VENDORID, OTHERWICPROGRAMID)
);

-- PEERGROUP: Mapping/PeerGroupIdMapping.vb, Mapping/PeerGroupMapping.vb
CREATE TABLE PEERGROUP (
    PEERGROUP int NOT NULL,
    DESCRIPTION varchar(50) NULL,
    PERCENTOVER varchar(2) NULL,
    BILLINGPERCENT int NULL,
    PERCENTOVERFORMULA int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    ISOVER50 varchar(1) NULL,
    STANDARDDEVIATION decimal(18,2) NULL,
    PRIMARY KEY (PEERGROUP)
);

-- PEERGROUPVARIABLE: the selection variables a peer group's assessment options list, in the order of 064
-- frmPeerGroupAssessmentOptions' categories (059 VendorManager.GetPeerGroupAssessmentOptions through GetPeerGroupOptions,
-- dsPeerGroupOptions.PeerGroupVariable).
CREATE TABLE PEERGROUPVARIABLE (
    VariableID decimal(18,0) NOT NULL,
    Description varchar(50) NULL,
    Active varchar(1) NULL,
    PRIMARY KEY (VariableID)
);

-- PEERGROUPVARIABLEVALUE: a peer group's assessment option of each variable (059 VendorManager
-- Get/SavePeerGroupAssessmentOptions, dsPeerGroupOptions.PeerGroupVariableValue).
CREATE TABLE PEERGROUPVARIABLEVALUE (
    PeerGroup decimal(18,0) NOT NULL,
    VariableID decimal(18,0) NOT NULL,
    Include varchar(1) NULL,
    Priority int NULL,
    MinimumValue decimal(18,2) NULL,
    MaximumValue decimal(18,2) NULL,
    SingleValue varchar(50) NULL,
    CreateUserID varchar(20) NULL,
    CreateUserDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDtTm datetime NULL,
    PRIMARY KEY (PeerGroup, VariableID)
);

-- PEERGROUPCHANGE: a vendor's peer group change from Reassess Peer Groups (059 VendorManager.SavePeerGroupReassessments:
-- applied at once, AppliedDate, when effective today or earlier; else pending until 041 PerformPeerGroupReassessment).
CREATE TABLE PEERGROUPCHANGE (
    PeerGroupChangeID int IDENTITY(1,1) NOT NULL,
    VendorID varchar(6) NOT NULL,
    PeerGroup int NOT NULL,
    EffectiveDate datetime NOT NULL,
    AppliedDate datetime NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    PRIMARY KEY (PeerGroupChangeID)
);

-- PEERGROUPFOODITEMHISTORY: Mapping/PeerGroupFoodItemHistoryMapping.vb
CREATE TABLE PEERGROUPFOODITEMHISTORY (
    PEERGROUP varchar(2) NOT NULL,
    DISTRIBUTIONITEMID int NOT NULL,
    CHANGEDTTIME varchar(20) NOT NULL,
    AVERAGEPRICE decimal(18,2) NULL,
    OVERRIDEPRICE decimal(18,2) NULL,
    MAXPRICE decimal(18,2) NULL,
    FOODBASKET varchar(1) NULL,
    FOODBASKETQTY int NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (PEERGROUP, DISTRIBUTIONITEMID, CHANGEDTTIME)
);

-- PROBATION: Mapping/ProbationMapping.vb
CREATE TABLE PROBATION (
    PROBATIONID int NOT NULL,
    VENDORID varchar(6) NULL,
    STARTDATE datetime NULL,
    ENDDATE datetime NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (PROBATIONID)
);

-- PROBATIONREASON: Mapping/ProbationReasonMapping.vb
CREATE TABLE PROBATIONREASON (
    PROBATIONID int NOT NULL,
    VENDORID varchar(6) NULL,
    REASONCODE varchar(3) NOT NULL,
    UPDATERECORD varchar(1) NULL,
    PRIMARY KEY (PROBATIONID, REASONCODE)
);

-- REDEMPTIONHISTORY: Mapping/FiscalYearMapping.vb, Mapping/RedemptionHistoryItemMapping.vb
CREATE TABLE REDEMPTIONHISTORY (
    VENDORID varchar(6) NOT NULL,
    YEAR varchar(6) NULL,
    MONTHOFREDEMPTION varchar(6) NOT NULL,
    NUMFIREDEEMED int NULL,
    AMOUNTOFFIREDEEMED decimal(18,2) NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (VENDORID, MONTHOFREDEMPTION)
);

-- REINSTATE: Mapping/ReinstateMapping.vb
CREATE TABLE REINSTATE (
    REINSTATEID int NOT NULL,
    VENDORID varchar(6) NULL,
    REINSTATEDATE datetime NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (REINSTATEID)
);

-- RESOLVEDCOMPLAINT: Mapping/ResolvedComplaintMapping.vb
CREATE TABLE RESOLVEDCOMPLAINT (
    RESOLVEDCOMPLAINTID int NOT NULL,
    VENDORID varchar(6) NULL,
    RESOLVEDDATE datetime NULL,
    MODIFYDTTM datetime NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    PRIMARY KEY (RESOLVEDCOMPLAINTID)
);

-- RETURNEDCOMPLIANCEBUY: Mapping/ReturnedComplianceBuyMapper.vb
CREATE TABLE RETURNEDCOMPLIANCEBUY (
    RETURNEDID int NOT NULL,
    VENDORID varchar(6) NULL,
    COMMENTS varchar(4000) NULL,
    MEETINGDATE datetime NULL,
    MEETINGTIME varchar(4) NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (RETURNEDID)
);

-- RETURNEDCOMPLIANCEBUYFI: Mapping/ReturnedComplianceBuyMapper.vb
CREATE TABLE RETURNEDCOMPLIANCEBUYFI (
    RETURNEDCOMPLIANCEBUYFIID int NOT NULL,
    RETURNEDCOMPLIANCEBUYID int NULL,
    FOODINSTRUMENTID int NULL,
    SEQUENCE int NULL,
    VENDORID varchar(6) NULL,
    PROGRAMCODE varchar(1) NULL,
    DELIVERYSYSTEMTYPE varchar(1) NULL,
    SERIALNO varchar(8) NULL,
    RETURNEDSTATUS varchar(2) NULL,
    USEDDATE datetime NULL,
    BANKDATE datetime NULL,
    REDEEMEDAMOUNT decimal(18,2) NULL,
    SHELFAMOUNT decimal(18,2) NULL,
    PURCHASEAMOUNT decimal(18,2) NULL,
    SCANNERAMOUNT decimal(18,2) NULL,
    ACTIONDATE datetime NULL,
    UPDATERECORD varchar(1) NULL,
    FROMOUTSIDEOFSYSTEM varchar(1) NULL,
    OUTSIDEENTITY varchar(50) NULL,
    FoodDisposition int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    INVESTIGATORID int NULL,
    PRIMARY KEY (RETURNEDCOMPLIANCEBUYFIID)
);

-- RETURNEDCOMPLIANCEBUYVIOLATION: Mapping/ReturnedComplianceBuyMapper.vb
CREATE TABLE RETURNEDCOMPLIANCEBUYVIOLATION (
    VIOLATIONID int NULL,
    RETURNEDCOMPLIANCEBUYFIID int NOT NULL,
    VIOLATIONTYPE varchar(3) NOT NULL,
    VENDORID varchar(6) NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (RETURNEDCOMPLIANCEBUYFIID, VIOLATIONTYPE)
);

-- RETURNEDFI: Mapping/ReturnedComplianceBuyMapper.vb
CREATE TABLE RETURNEDFI (
    RETURNEDFIBUNDLEID int NOT NULL,
    FOODINSTRUMENTID int NOT NULL,
    ISSUEDDATE datetime NULL,
    PRINTEDFDTU datetime NULL,
    ORIGINALPAYAMOUNT decimal(18,2) NULL,
    ADJUSTEDPAYAMOUNT decimal(18,2) NULL,
    REASONDENIED varchar(3) NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (RETURNEDFIBUNDLEID, FOODINSTRUMENTID)
);

-- RETURNEDFIBUNDLE: Mapping/ReturnedCheckBundleMapping.vb
CREATE TABLE RETURNEDFIBUNDLE (
    RETURNEDFIBUNDLEID int NOT NULL,
    VENDORID varchar(6) NULL,
    RECEIVEDDATE datetime NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (RETURNEDFIBUNDLEID)
);

-- SANCTION: Mapping/SanctionMapping.vb
CREATE TABLE SANCTION (
    SANCTIONID int NOT NULL,
    VENDORID varchar(6) NULL,
    OCCURREDDATE datetime NULL,
    TYPE varchar(3) NULL,
    AMOUNTASSESSED decimal(18,2) NULL,
    USERID varchar(20) NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    FEDERAL varchar(1) NULL,
    POINTS int NULL,
    DAYS int NULL,
    PRIMARY KEY (SANCTIONID)
);

-- SECONDDENIALLETTERRETURNED: Mapping/SecondDenialLetterReturnedMapping.vb
CREATE TABLE SECONDDENIALLETTERRETURNED (
    SECONDDENIALLETTERRETURNEDID int NOT NULL,
    VENDORID varchar(6) NULL,
    SECONDLETTERRETURNDATE datetime NULL,
    SECONDLETTERRETURNREASON varchar(3) NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (SECONDDENIALLETTERRETURNEDID)
);

-- SIGNATUREPAGE: Mapping/SignaturePageMapping.vb
CREATE TABLE SIGNATUREPAGE (
    SIGNATUREPAGEID int NOT NULL,
    VENDORID varchar(6) NULL,
    RETURNEDDATE datetime NULL,
    AGREEMENTSENT datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (SIGNATUREPAGEID)
);

-- SPECIALTRAINING: Mapping/SpecialTrainingItemMapping.vb, Mapping/SpecialTrainingMapping.vb
CREATE TABLE SPECIALTRAINING (
    SPECIALTRAININGID int NOT NULL,
    VENDORID varchar(6) NULL,
    SCHEDULEDDATE datetime NULL,
    SPECIALTRAININGTYPE varchar(3) NULL,
    COMMENTS varchar(4000) NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (SPECIALTRAININGID)
);

-- STAMPISSUANCE: Mapping/StampIssuanceMapping.vb
CREATE TABLE STAMPISSUANCE (
    STAMPISSUANCEID int NOT NULL,
    ISSUEDDATE datetime NULL,
    EFFECTIVEDATE datetime NULL,
    VENDORID varchar(6) NULL,
    STAMPNUMBER varchar(7) NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (STAMPISSUANCEID)
);

-- STAMPREPLACEMENT: Mapping/StampReplacementItemMapping.vb
CREATE TABLE STAMPREPLACEMENT (
    REPLACESTAMPID int NOT NULL,
    BANKTERMDATE datetime NULL,
    DEACTIVATEDATE datetime NULL,
    RETURNEDREASON varchar(3) NULL,
    OLDSTAMPNUMBER varchar(7) NULL,
    ISSUEDDATE datetime NULL,
    BANKEFFECTIVEDATE datetime NULL,
    NEWSTAMPNUMBER varchar(7) NULL,
    VENDORID varchar(6) NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (REPLACESTAMPID)
);

-- STAMPRETURNED: Mapping/StampReturnedMapping.vb
CREATE TABLE STAMPRETURNED (
    STAMPRETURNEDID int NOT NULL,
    STAMPNUMBER varchar(7) NULL,
    VENDORID varchar(6) NULL,
    STAMPRETURNEDDATE datetime NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (STAMPRETURNEDID)
);

-- STOREHOURS: Mapping/StoreHoursMapping.vb
CREATE TABLE STOREHOURS (
    VENDORID varchar(6) NOT NULL,
    MONDAYOPEN varchar(4) NULL,
    MONDAYCLOSE varchar(4) NULL,
    TUESDAYOPEN varchar(4) NULL,
    TUESDAYCLOSE varchar(4) NULL,
    WEDNESDAYOPEN varchar(4) NULL,
    WEDNESDAYCLOSE varchar(4) NULL,
    THURSDAYOPEN varchar(4) NULL,
    THURSDAYCLOSE varchar(4) NULL,
    FRIDAYOPEN varchar(4) NULL,
    FRIDAYCLOSE varchar(4) NULL,
    SATURDAYOPEN varchar(4) NULL,
    SATURDAYCLOSE varchar(4) NULL,
    SUNDAYOPEN varchar(4) NULL,
    SUNDAYCLOSE varchar(4) NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (VENDORID)
);

-- STORETYPE: Mapping/StoreTypeMapping.vb
CREATE TABLE STORETYPE (
    STORETYPEID int NOT NULL,
    DESCRIPTION varchar(40) NULL,
    VENDORTYPE varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (STORETYPEID)
);

-- TELEPHONECALL: Mapping/TelephoneCallMapping.vb (TELEPHONECALLID the call's event or follow-up ID, given by the code)
CREATE TABLE TELEPHONECALL (
    TELEPHONECALLID int NOT NULL,
    VENDORID varchar(6) NULL,
    CALLDATE datetime NULL,
    COMMENTS varchar(4000) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    UserID varchar(20) NULL,
    Type varchar(3) NULL,
    PRIMARY KEY (TELEPHONECALLID)
);

-- TERMDISQUALIFICATION: Mapping/TermDisqualificationMapping.vb
CREATE TABLE TERMDISQUALIFICATION (
    TERMDISQUALIFICATIONID int NOT NULL,
    VENDORID varchar(6) NULL,
    TERMINATIONDATE datetime NULL,
    BANKTERMDATE datetime NULL,
    REASON varchar(3) NULL,
    UPDATERECORD varchar(1) NULL,
    ACTIONDATE datetime NULL,
    DAYSDISQUALIFIED int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    REFERREDTOSNAP varchar(1) NULL,
    PRIMARY KEY (TERMDISQUALIFICATIONID)
);

-- TERMINATESTAMP: Mapping/TerminateStampItemMapping.vb
CREATE TABLE TERMINATESTAMP (
    TERMINATESTAMPID int NOT NULL,
    VENDORID varchar(6) NULL,
    STAMPNUMBER varchar(7) NULL,
    DATEOFTERM datetime NULL,
    BANKEFFECTIVEDATE datetime NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (TERMINATESTAMPID)
);

-- TRAININGATTENDED: Mapping/TrainingAttendedItemMapping.vb
CREATE TABLE TRAININGATTENDED (
    TRAININGID int NOT NULL,
    VENDORID varchar(6) NULL,
    TRAININGTYPE varchar(1) NULL,
    DATEATTENDED datetime NULL,
    ATTENDED varchar(1) NULL,
    FISCALYEAR varchar(4) NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (TRAININGID)
);

-- TRAININGSCHEDULED: Mapping/TrainingScheduledItemMapping.vb (TRAININGID the training's event ID, given by the code)
CREATE TABLE TRAININGSCHEDULED (
    TRAININGID int NOT NULL,
    VENDORID varchar(6) NULL,
    TRAININGTYPE varchar(1) NULL,
    DATESCHEDULED datetime NULL,
    FISCALYEAR varchar(4) NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (TRAININGID)
);

-- USERESIGN: Mapping/UserSignatureMapping.vb
CREATE TABLE USERESIGN (
    USERID varchar(20) NOT NULL,
    CSIGNATURE image NULL,
    SHA512HASH image NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (USERID)
);

-- VENDOR: Mapping/VendorComboItemMapping.vb, Mapping/VendorComboItemMappingWithStatus.vb, Mapping/VendorIdMapping.vb, Mapping/VendorMapping.vb;
-- PhysicalZipCode: 049 SupplierRebateInvoiceData (the rebate invoice's redeemed food instruments); ZONEID: its corporate
-- parent's zone (059 VendorManager.SaveVendorZone)
CREATE TABLE VENDOR (
    VENDORID varchar(6) NOT NULL,
    TRADENAME varchar(50) NULL,
    STAMPNUMBER varchar(7) NULL,
    CURRENTSTATUS varchar(1) NULL,
    PEERGROUP int NULL,
    CORPORATEPARENTID int NULL,
    USERID varchar(20) NULL,
    OTHEROWNERSHIPSTRUCTUREID int NULL,
    HEALTHCOUNTYCD varchar(3) NULL,
    GROCERYSUPPLIERID int NULL,
    PHARMACYWHOLESALERID int NULL,
    MILKWHOLESALERID int NULL,
    FORMULAWHOLESALERID int NULL,
    CENSUSTRACT decimal(18,2) NULL,
    TELEPHONE varchar(10) NULL,
    DIRECTIONS varchar(4000) NULL,
    STORETYPEID int NULL,
    OPENREQUIREDHOURS varchar(1) NULL,
    FEDERALTAXNUMBER varchar(10) NULL,
    SQUAREFOOTAGE int NULL,
    CHECKOUTREGISTERS int NULL,
    CASHIERS int NULL,
    ELECTRONICSCANNERS varchar(1) NULL,
    RECOGNIZEWICFOODS varchar(1) NULL,
    ANNUALGROSSSALES int NULL,
    ANNUALFOODSALES decimal(18,2) NULL,
    ANNUALNONFOODSALES decimal(18,2) NULL,
    FSAUTHORIZATIONNUMBER varchar(15) NULL,
    APPLICATIONPENDING varchar(1) NULL,
    AUTHORIZATIONDATE datetime NULL,
    KOSHERFOODS varchar(1) NULL,
    HEALTHID varchar(8) NULL,
    EBT varchar(1) NULL,
    OWNERSHIPSTRUCTURE varchar(1) NULL,
    OTHEROWNERSHIPSTRUCTURE varchar(1) NULL,
    CURRENTAPPLICATION varchar(1) NULL,
    STATESALESTAXNUMBER varchar(15) NULL,
    BANKNAME varchar(50) NULL,
    BANKTRANSITNUMBER varchar(25) NULL,
    ACCOUNTNUMBER varchar(25) NULL,
    LASTSTATUSCHANGEDATE datetime NULL,
    CURRENTLYENROLLED varchar(1) NULL,
    DATEINITCONTRACT datetime NULL,
    CONTRACTSTARTDATE datetime NULL,
    CONTRACTENDDATE datetime NULL,
    FISCALYEARSTART datetime NULL,
    FISCALYEAREND datetime NULL,
    PENDINGDISQUALDATE datetime NULL,
    REINSTATEDATE datetime NULL,
    ANNUALWICFOODSALES int NULL,
    ANNUALNONWICFOODSALES int NULL,
    EMAILADDRESS varchar(100) NULL,
    FAXNBR varchar(10) NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    AREAID int NULL,
    ZONEID int NULL,
    ANNUALSNAPFOODSALES int NULL,
    CERTIFICATIONDATE datetime NULL,
    AnnualAlcoholSales int NULL,
    AnnualTobaccoSales int NULL,
    AnnualOtherNonWicSales int NULL,
    BankTelephone varchar(100) NULL,
    BankEmailAddress varchar(100) NULL,
    Above50PercentVendor varchar(1) NULL,
    APLTYPE varchar(10) NULL,
    PhysicalZipCode varchar(9) NULL,
    PRIMARY KEY (VENDORID)
);
-- A vendor's PhysicalZipCode follows the ZIP code of its physical address (AddressCrossRef of table VENDOR, type Phys),
-- where 059 VendorManager saves the vendor profile's addresses.
CREATE TRIGGER VendorPhysicalZipCodeOfCrossRef AFTER INSERT ON AddressCrossRef WHEN NEW.TableName = 'VENDOR' AND NEW.AddressType = 'Phys'
BEGIN UPDATE VENDOR SET PhysicalZipCode = (SELECT ZIPCode FROM Address WHERE AddressID = NEW.AddressID) WHERE VENDORID = NEW.TableKey; END;
CREATE TRIGGER VendorPhysicalZipCodeOfAddress AFTER UPDATE OF ZIPCode ON Address
BEGIN UPDATE VENDOR SET PhysicalZipCode = NEW.ZIPCode WHERE VENDORID IN (SELECT TableKey FROM AddressCrossRef WHERE AddressID = NEW.AddressID AND TableName = 'VENDOR' AND AddressType = 'Phys'); END;

-- VendorAlert, VendorAlertType (059 VendorAlertDataManager, the alerts of 013's windows): a vendor's alerts, each of
-- a type (1 vendor only, 2 corporate, 3 violation), shown from its active date on unless hidden.
CREATE TABLE VendorAlert (
    VendorAlertID int IDENTITY(1,1) NOT NULL,
    ActiveDate datetime NULL,
    AlertType int NULL,
    IsHidden varchar(1) NULL,
    Description varchar(500) NULL,
    VendorID varchar(6) NULL,
    CreateUserID varchar(20) NULL,
    CreateDttm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDttm datetime NULL
);

CREATE TABLE VendorAlertType (
    VendorAlertTypeID int NOT NULL,
    Description varchar(50) NULL,
    PRIMARY KEY (VendorAlertTypeID)
);

-- VENDOREVENTLOGSUBTAB, VENDORSUBTABEVENTSFOLLOWUPS (059 VendorManager.GetEventLogSubTabs, GetSubTabEventsFollowups,
-- SaveSubtabEventsFollowups): the sub-tabs of a vendor folder's Event Log (036 ctlEventsTab.EventActivityType) and the
-- event and follow-up types (reference dictionary EVENTTYPE) grouped under each.
CREATE TABLE VENDOREVENTLOGSUBTAB (
    TABID int NOT NULL,
    NAME varchar(50) NULL,
    PRIMARY KEY (TABID)
);

CREATE TABLE VENDORSUBTABEVENTSFOLLOWUPS (
    TABID int NOT NULL,
    EXTERNALID varchar(10) NOT NULL,
    DESCRIPTION varchar(135) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    PRIMARY KEY (TABID, EXTERNALID)
);

-- VendorOnlineApplicationParameters (059 VendorManager.Get/SetVendorOnlineApplicationParameters): the settings of the
-- online vendor application by page (040 frmManageOnlineAppParams: a radio row is asked or shown when its Value is
-- not 'N', a textbox row holds its text; 064 FrmOnlineProfile reads Web Access Information / ExpirationDays).
CREATE TABLE VendorOnlineApplicationParameters (
    VendorOnlineApplicationParametersID int NOT NULL,
    Page varchar(50) NULL,
    Feature varchar(50) NULL,
    Display varchar(100) NULL,
    ControlType varchar(20) NULL,
    StateRequired varchar(1) NULL,
    Value varchar(100) NULL,
    CreateUserID varchar(20) NULL,
    CreateDttm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDttm datetime NULL,
    PRIMARY KEY (VendorOnlineApplicationParametersID)
);

-- VENDORCIVILMONEYPENALTY: Mapping/CivilMoneyPenaltyMapping.vb
CREATE TABLE VENDORCIVILMONEYPENALTY (
    CIVILMONEYPENALTYID int NOT NULL,
    VENDORID varchar(6) NULL,
    DAYSDQ int NULL,
    PENALTYDATE datetime NULL,
    PENALTYASSESSED decimal(18,2) NULL,
    STAFFMEMBER varchar(20) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (CIVILMONEYPENALTYID)
);

-- VENDORCLAIM: Mapping/VendorClaimMapping.vb
CREATE TABLE VENDORCLAIM (
    CLAIMID int NOT NULL,
    VENDORID varchar(6) NULL,
    CLAIMDATE datetime NULL,
    CLAIMASSESSED decimal(18,2) NULL,
    STAFFMEMBER varchar(20) NULL,
    CLAIMREASON varchar(10) NULL,
    NOTE varchar(4000) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (CLAIMID)
);

-- VENDORCLAIMITEM: Mapping/VendorClaimItemMapping.vb
CREATE TABLE VENDORCLAIMITEM (
    VENDORCLAIMID int NOT NULL,
    VIOLATIONID int NOT NULL,
    CLAIMDATE datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (VENDORCLAIMID, VIOLATIONID)
);

-- VENDORCOLLECTION: Mapping/VendorCollectionMapping.vb
CREATE TABLE VENDORCOLLECTION (
    COLLECTIONID int NOT NULL,
    VENDORID varchar(6) NULL,
    MONITORINGDATE datetime NULL,
    CHECKNUMBER int NULL,
    CHECKDATE datetime NULL,
    CHECKAMOUNT decimal(18,2) NULL,
    CHECKRECEIVEDDATE datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (COLLECTIONID)
);

-- VENDORCOMMUNICATION: Mapping/VendorCommunicationMapping.vb
CREATE TABLE VENDORCOMMUNICATION (
    COMMUNICATIONID int NOT NULL,
    CORPORATEPARENTID varchar(20) NULL,
    VENDORID varchar(20) NULL,
    TEMPLATEID varchar(20) NULL,
    DOCUMENTID varchar(20) NULL,
    SENTDATE datetime NULL,
    HOWSENT varchar(16) NULL,
    EMAILADDRESS varchar(100) NULL,
    FAX varchar(20) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PROCESSNAME varchar(20) NULL,
    PRIMARY KEY (COMMUNICATIONID)
);

-- VENDORCONTRACTHISTORY: Mapping/VendorContractHistoryMapping.vb
CREATE TABLE VENDORCONTRACTHISTORY (
    VENDORCONTRACTHISTORYID int NOT NULL,
    VENDORID varchar(6) NULL,
    STARTDATE datetime NULL,
    ENDDATE datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (VENDORCONTRACTHISTORYID)
);

-- VENDORDOCUMENTIMAGETYPE: Mapping/VendorDocumentImageTypeMapping.vb
CREATE TABLE VENDORDOCUMENTIMAGETYPE (
    DOCUMENTIMAGETYPECD int NOT NULL,
    DESCRIPTION varchar(100) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (DOCUMENTIMAGETYPECD)
);

-- VendorFine: Mapping/VendorFineMapping.vb
CREATE TABLE VendorFine (
    FINEID int NOT NULL,
    VENDORID varchar(6) NULL,
    FINEDATE datetime NULL,
    FINEASSESSED decimal(18,2) NULL,
    STAFFMEMBER varchar(20) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FINEID)
);

-- VENDORFINEVIOLATIONS: Mapping/FineViolationsMapping.vb
CREATE TABLE VENDORFINEVIOLATIONS (
    FINEVIOLATIONID int NOT NULL,
    FINEID int NULL,
    VIOLATIONID int NULL,
    OCCURRENCE int NULL,
    SUBSEQUENTPERIOD int NULL,
    FINEAMOUNT decimal(18,2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FINEVIOLATIONID)
);

-- VENDORIMAGE: Mapping/VendorImageMapping.vb
CREATE TABLE VENDORIMAGE (
    VendorId varchar(6) NOT NULL,
    ADDEDDTTM datetime NOT NULL,
    DOCUMENTIMAGETYPECD varchar(10) NULL,
    COMMENTS varchar(4000) NULL,
    CONTENTS image NULL,
    SHA512HASH image NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    DOCFILEEXTENSION varchar(20) NULL,
    OCCURENCEID int NULL,
    PRIMARY KEY (VendorId, ADDEDDTTM)
);

-- VENDORLAASSOCIATION: Mapping/VendorAgencyMapping.vb
CREATE TABLE VENDORLAASSOCIATION (
    VENDORID varchar(6) NOT NULL,
    AGENCYID varchar(3) NOT NULL,
    PRIMARYAGENCY varchar(1) NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (VENDORID, AGENCYID)
);

-- VENDORLETTERTYPE: Mapping/VendorLetterTypeMapping.vb
CREATE TABLE VENDORLETTERTYPE (
    LETTERTYPE varchar(3) NOT NULL,
    LETTERNAME varchar(20) NULL,
    LETTERDESCRIPTION varchar(60) NULL,
    ACTIVE varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (LETTERTYPE)
);

-- VENDORNOTE: Mapping/VendorNoteMapping.vb
CREATE TABLE VENDORNOTE (
    VENDORNOTEID int NOT NULL,
    VENDORID varchar(6) NULL,
    USERID varchar(20) NULL,
    DESCRIPTION varchar(50) NULL,
    TEXT varchar(4000) NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (VENDORNOTEID)
);

-- VENDORPRICE: Mapping/VendorPriceMapping.vb
CREATE TABLE VENDORPRICE (
    VENDORID varchar(6) NOT NULL,
    PRICELISTDATE datetime NOT NULL,
    DISTRIBUTIONITEMID int NOT NULL,
    VENDORPRICE decimal(18,2) NULL,
    INCLUDEINAVG varchar(1) NULL,
    CURRENTPRICE varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (VENDORID, PRICELISTDATE, DISTRIBUTIONITEMID)
);

-- VENDORPRICELIST: Mapping/VendorPriceListMapping.vb
CREATE TABLE VENDORPRICELIST (
    VENDORID varchar(6) NOT NULL,
    PRICELISTDATE datetime NOT NULL,
    USERID varchar(20) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (VENDORID, PRICELISTDATE)
);

-- VENDORUPCPRICE: a vendor's price of each authorized UPC on its price list (059 VendorManager.OnlinePriceSurveyResponses
-- SaveOnlineUPCPriceSurveyResponses, VendorManager.SendOnlineSurveyAndApplication, VendorManager.PriceListsAndStamps GetVendorUpcPriceLists); 050
-- FoodInstrumentsManager.DeleteUPC refuses to delete a UPC that a row here names.
CREATE TABLE VENDORUPCPRICE (
    VENDORID varchar(6) NOT NULL,
    PRICELISTDATE datetime NOT NULL,
    UPCCD varchar(20) NOT NULL,
    VENDORPRICE decimal(18,2) NULL,
    CURRENTPRICE varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (VENDORID, PRICELISTDATE, UPCCD)
);

-- v_CostContainmentFoodItems: 059 VendorManager.GetCostContainmentFoodItems (064 frmCostContainmentVerification, the
-- Cost Containment follow-up of the vendor folder's Event Log): each of a vendor's price lists against each peer group's
-- food items (PEERGROUPFOODITEM), with the item's description, the peer group's average price, the vendor's price on
-- that list (VENDORPRICE, NULL where the list has none) and how far it is above (+) or below (-) the average, as a
-- fraction of it (the grid shows it as a percent).
CREATE VIEW v_CostContainmentFoodItems AS
SELECT pl.VENDORID AS VENDORID, pl.PRICELISTDATE AS PRICELISTDATE, pg.PEERGROUP AS PEERGROUP,
       pg.DISTRIBUTIONITEMID AS DISTRIBUTIONITEMID, fdi.DESCRIPTION AS Description, pg.AVERAGEPRICE AS Average,
       vp.VENDORPRICE AS SurveyPrice,
       CASE WHEN pg.AVERAGEPRICE > 0 AND vp.VENDORPRICE > 0
            THEN ROUND((vp.VENDORPRICE - pg.AVERAGEPRICE) / pg.AVERAGEPRICE, 4) END AS PercentDifference
FROM VENDORPRICELIST pl
CROSS JOIN PEERGROUPFOODITEM pg
JOIN FOODDISTRIBUTIONITEM fdi ON fdi.DISTRIBUTIONITEMID = pg.DISTRIBUTIONITEMID
LEFT JOIN VENDORPRICE vp ON vp.VENDORID = pl.VENDORID AND vp.PRICELISTDATE = pl.PRICELISTDATE
     AND vp.DISTRIBUTIONITEMID = pg.DISTRIBUTIONITEMID;

-- CostContainment: the price counts a Cost Containment follow-up's approval or denial was based on (059 VendorManager
-- .SaveCostContainmentDecision, GetCostContainmentSummary, DeleteCostContainment).
CREATE TABLE CostContainment (
    FOLLOWUPACTIVITYID int NOT NULL,
    NumberOfPrices int NULL,
    NumberOverAverage int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    PRIMARY KEY (FOLLOWUPACTIVITYID)
);

-- VENDORRESCISSION: Mapping/RescissionMapping.vb
CREATE TABLE VENDORRESCISSION (
    RESCISSIONID int NOT NULL,
    VENDORID varchar(6) NULL,
    RESCISSIONDATE datetime NULL,
    RESCISSIONAMOUNT decimal(18,2) NULL,
    STAFFMEMBER varchar(20) NULL,
    NOTE varchar(4000) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (RESCISSIONID)
);

-- VENDORSNAP: Mapping/VendorEventSNAPMapping.vb
CREATE TABLE VENDORSNAP (
    VENDORSNAPID int NOT NULL,
    VENDORID varchar(6) NULL,
    SNAPACTIONID varchar(10) NULL,
    ACTIONDATE datetime NULL,
    EFFECTIVEDATE datetime NULL,
    EFFECTIVEENDDATE datetime NULL,
    AMOUNTCOLLECTED float NULL,
    NOTE varchar(4000) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    ISPERMANENTDISQUALIFICATION varchar(1) NULL,
    PRIMARY KEY (VENDORSNAPID)
);

-- VENDORSSASSOCIATION: Mapping/VendorClinicAssociationMapping.vb
CREATE TABLE VENDORSSASSOCIATION (
    VENDORID varchar(6) NOT NULL,
    AGENCYID varchar(3) NOT NULL,
    SERVICESITEID varchar(3) NOT NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (VENDORID, AGENCYID, SERVICESITEID)
);

-- VENDORSTAMP: Mapping/VendorStampMapping.vb
CREATE TABLE VENDORSTAMP (
    STAMPNUMBER varchar(7) NOT NULL,
    VENDORID varchar(6) NULL,
    ISSUEDDATE datetime NULL,
    BANKDATEACTIVATED datetime NULL,
    DEACTBANKEFFECTIVEDATE datetime NULL,
    REASONDEACTIVATED varchar(2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (STAMPNUMBER)
);

-- VENDORSTAMPHISTORY: Mapping/VendorStampHistoryMapping.vb
CREATE TABLE VENDORSTAMPHISTORY (
    VENDORSTAMPHISTORYID int NOT NULL,
    VENDORID varchar(6) NULL,
    EVENTDATE datetime NULL,
    STATUS varchar(1) NULL,
    EVENTTYPE int NULL,
    STAMPNUMBER varchar(7) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (VENDORSTAMPHISTORYID)
);

-- VENDORWAITINGLIST: a vendor's Waiting List follow-ups and the status each found (059 VendorManager.SaveWaitingList,
-- VendorManagerBase.DeleteVendorWaitList)
CREATE TABLE VENDORWAITINGLIST (
    WAITINGLISTID int NOT NULL,
    VENDORID varchar(6) NULL,
    WAITINGLISTDATE datetime NULL,
    PRIORSTATUS varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (WAITINGLISTID)
);

-- VIOLATION: Mapping/ViolationMapping.vb
CREATE TABLE VIOLATION (
    VIOLATIONID int NOT NULL,
    VENDORID varchar(6) NULL,
    CATEGORY varchar(20) NULL,
    VIOLATIONTYPEID varchar(3) NULL,
    IDENTIFIEDDATE datetime NULL,
    OCCURREDDATE datetime NULL,
    MONITORINGAREA varchar(1) NULL,
    VIOLATIONSOURCE varchar(4000) NULL,
    SANCTIONPOINTS int NULL,
    SERIALNO varchar(8) NULL,
    APPLYUPTO datetime NULL,
    VIOLATIONALERTFLAG varchar(1) NULL,
    USERID varchar(20) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (VIOLATIONID)
);

-- VIOLATIONTYPE: Mapping/ViolationTypeMapping.vb
CREATE TABLE VIOLATIONTYPE (
    CATEGORY varchar(20) NOT NULL,
    VIOLATIONTYPEID varchar(3) NOT NULL,
    DESCRIPTION varchar(135) NULL,
    SANCTIONPOINTS int NULL,
    DAYSTOAPPLY int NULL,
    USEFORMULA varchar(1) NULL,
    DAYSDQ int NULL,
    SORTVALUE int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    ACTIVE varchar(1) NULL,
    CLASSIFICATION varchar(1) NULL,
    SYSTEMDEFINED varchar(1) NULL,
    PRIMARY KEY (CATEGORY, VIOLATIONTYPEID)
);

-- VIOLATIONCLASSIFICATION: 059 ViolationClassification (066 frmViolationClassification)
CREATE TABLE VIOLATIONCLASSIFICATION (
    VIOLATIONCLASSIFICATION varchar(1) NOT NULL,
    DESCRIPTION varchar(25) NULL,
    FIRSTOCCURRENCEFINEAMOUNT decimal(18,2) NULL,
    FIRSTOCCURRENCEDISQLENGTH int NULL,
    SUBSEQUENTPERIOD int NULL,
    SECONDOCCURRENCEFINEAMOUNT decimal(18,2) NULL,
    SECONDOCCURRENCEDISQLENGTH int NULL,
    THIRDOCCURRENCEFINEAMOUNT decimal(18,2) NULL,
    THIRDOCCURRENCEDISQLENGTH int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (VIOLATIONCLASSIFICATION)
);

-- VOUCHERBATCH: Mapping/VoucherBatchMapping.vb
CREATE TABLE VOUCHERBATCH (
    VOUCHERBATCHID int NOT NULL,
    STAMPNUMBER varchar(7) NULL,
    VENDORID varchar(6) NULL,
    STATUSCD varchar(1) NULL,
    DATEOPENED datetime NULL,
    DATEPOSTED datetime NULL,
    NUMBERVOUCHERS int NULL,
    TOTALPRESENTMENTAMT decimal(18,2) NULL,
    TOTALPAIDAMT decimal(18,2) NULL,
    CHECKAMT decimal(18,2) NULL,
    CHECKDATE datetime NULL,
    CHECKNUMBER varchar(8) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    DATECLOSED datetime NULL,
    PRIMARY KEY (VOUCHERBATCHID)
);

-- VOUCHERRECONCILIATION: Mapping/VoucherReconciliationMapping.vb
CREATE TABLE VOUCHERRECONCILIATION (
    VOUCHERRECONCILIATIONID int NOT NULL,
    VOUCHERBATCHID int NULL,
    PROGRAMCODE varchar(1) NULL,
    DELIVERYSYSTEMTYPE varchar(1) NULL,
    SERIALNO varchar(8) NULL,
    PRESENTMENTAMT decimal(18,2) NULL,
    RECONCILEDDATE datetime NULL,
    REDEEMEDDATE datetime NULL,
    PAIDAMT decimal(18,2) NULL,
    HASREJECTREASONS varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    REJECTVOUCHER varchar(1) NULL,
    PRIMARY KEY (VOUCHERRECONCILIATIONID)
);

-- VOUCHERRECONCILIATIONITEM: Mapping/VoucherReconciliationItemMapping.vb
CREATE TABLE VOUCHERRECONCILIATIONITEM (
    VOUCHERRECONCILIATIONID int NOT NULL,
    DISTRIBUTIONITEMID int NOT NULL,
    ITEMQUANTITYALLOWED int NULL,
    AMTALLOWED decimal(18,2) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (VOUCHERRECONCILIATIONID, DISTRIBUTIONITEMID)
);

-- VOUCHERRECONCILIATIONREJECTION: Mapping/VoucherReconciliationRejectionMapping.vb
CREATE TABLE VOUCHERRECONCILIATIONREJECTION (
    VOUCHERRECONCILIATIONID int NOT NULL,
    REJECTIONDATE datetime NOT NULL,
    REJECTIONCODE varchar(2) NOT NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (VOUCHERRECONCILIATIONID, REJECTIONDATE, REJECTIONCODE)
);

-- VQSMAP: Mapping/VQSMapMapping.vb
CREATE TABLE VQSMAP (
    SURVEYID int NOT NULL,
    RESPONSETAG varchar(255) NOT NULL,
    TABLENAME varchar(30) NULL,
    COLUMNNAME varchar(50) NULL,
    DISPLAYSEQUENCE int NULL,
    PRIMARY KEY (SURVEYID, RESPONSETAG)
);

-- VQSRESPONSE: Mapping/VQSResponseMapping.vb
CREATE TABLE VQSRESPONSE (
    VQSRESPONSEID int NOT NULL,
    SURVEYID int NULL,
    VENDORID varchar(6) NULL,
    RESPONSETAG varchar(255) NULL,
    RESPONSEVALUE varchar(255) NULL,
    DISPLAYTEXT varchar(100) NULL,
    VENDORNAME varchar(100) NULL,
    PRIMARY KEY (VQSRESPONSEID)
);

-- v_Vendor_Addresses (059 VendorManager GetVendorListings; VendorList > Reports > Vendor Listing): each vendor's physical
-- address (AddressCrossRef of table VENDOR, type Phys).
CREATE VIEW v_Vendor_Addresses AS
SELECT CAST(x.TableKey AS varchar(6)) AS VendorID, a.Address1 AS PHYSICALADDRESS1, a.Address2 AS PHYSICALADDRESS2,
       a.City AS PHYSICALCITY, a.StateCd AS PHYSICALSTATECD, a.ZIPCode AS PHYSICALZIPCODE, a.CountyCd AS COUNTYCD
FROM AddressCrossRef x JOIN Address a ON a.AddressID = x.AddressID
WHERE x.TableName = 'VENDOR' AND x.AddressType = 'Phys';

-- V_ACTIONDATES: Mapping/ActionDateListMapping.vb; the action dates saved (040 Manage Action Dates lists them, so that
-- a changed one is saved over its row).
CREATE VIEW V_ACTIONDATES AS
SELECT EVENTFOLLOWUPID, DAYS FROM ACTIONDATES;

-- V_AveActualPriceComparison: Mapping/AveActualPriceComparisonMapping.vb (059 GetAveActualPriceComparisonListItems, the
-- Average Actual Price Comparison report of 040 frmVendorReports). Per peer group (its description), food instrument type,
-- item of the type (FOODINSTRUMENTTYPEITEM, its quantity) and vendor: the type's instruments paid at the vendor, their
-- average paid in whole dollars, and how many were paid above the peer group's average price of the type
-- (PEERGROUPFOODINSTTYPEPRICE).
CREATE VIEW V_AveActualPriceComparison AS
SELECT pg.DESCRIPTION AS PeerGroup, fi.FOODINSTRUMENTTYPE, CAST(t.QUANTITY AS int) AS ItemQUANTITY, d.DESCRIPTION AS FoodItem,
       fi.VENDORID AS VendorID, v.TRADENAME AS TradeName, COUNT(*) AS TotalRedeemed,
       SUM(CASE WHEN fi.PAIDAMT > p.AVGPRICE THEN 1 ELSE 0 END) AS RedeemedOvrAverage, CAST(AVG(fi.PAIDAMT) AS int) AS AVGPrice
FROM FOODINSTRUMENT fi JOIN VENDOR v ON v.VENDORID = fi.VENDORID JOIN PEERGROUP pg ON pg.PEERGROUP = fi.PEERGROUP
JOIN PEERGROUPFOODINSTTYPEPRICE p ON p.FOODINSTRUMENTTYPE = fi.FOODINSTRUMENTTYPE AND p.PEERGROUP = fi.PEERGROUP
JOIN FOODINSTRUMENTTYPEITEM t ON t.FOODINSTRUMENTTYPE = fi.FOODINSTRUMENTTYPE
JOIN FOODDISTRIBUTIONITEM d ON d.DISTRIBUTIONITEMID = t.DISTRIBUTIONITEMID
WHERE fi.PAIDAMT > 0
GROUP BY fi.PEERGROUP, pg.DESCRIPTION, fi.FOODINSTRUMENTTYPE, t.DISTRIBUTIONITEMID, t.QUANTITY, d.DESCRIPTION, fi.VENDORID, v.TRADENAME;

-- V_AVGMAXPRICE: Mapping/FoodItemPriceMapping.vb (059 VendorManager SavePeerGroupFoodInstrumentPrice and
-- RecalculateAllPeerPrices update PEERGROUPFOODINSTTYPEPRICE from it). Per peer group and food instrument type, the
-- prices of the type's items (FOODINSTRUMENTTYPEITEM) at the peer group's average and maximum price of each item
-- (PEERGROUPFOODITEM) times the item's quantity, summed.
CREATE VIEW V_AVGMAXPRICE AS
SELECT p.PEERGROUP, t.FOODINSTRUMENTTYPE, CAST(ROUND(SUM(p.MAXPRICE * t.QUANTITY), 2) AS decimal(18,2)) AS MAXPRICE,
       CAST(ROUND(SUM(p.AVERAGEPRICE * t.QUANTITY), 2) AS decimal(18,2)) AS AVERAGEPRICE
FROM FOODINSTRUMENTTYPEITEM t
JOIN PEERGROUPFOODITEM p ON p.DISTRIBUTIONITEMID = t.DISTRIBUTIONITEMID
GROUP BY p.PEERGROUP, t.FOODINSTRUMENTTYPE;

-- V_CORPORATEPARENT (059 Mapping/V_CorporateParentMapping.vb, dsCorporateParentAC; the corporate parents' list of the
-- web services): each corporate parent with its mailing (Mail) and bank statement (Bank) address (AddressCrossRef of
-- table CorpPrnt).
CREATE VIEW V_CORPORATEPARENT AS
SELECT cp.CORPORATEPARENTID, cp.NAME, ma.Address1 AS MAILINGADDRESS1, ma.Address2 AS MAILINGADDRESS2, ma.City AS MAILINGCITY,
       ma.StateCd AS MAILINGSTATECD, ma.ZIPCode AS MAILINGZIPCODE, cp.TELEPHONE, cp.FEDERALTAXNUMBER,
       NULL AS AUTHORIZEDAGENTTITLE, NULL AS AUTHORIZEDAGENTSALUTATION, NULL AS AUTHORIZEDAGENTLASTNAME,
       NULL AS AUTHORIZEDAGENTFIRSTNAME, cp.USECORPPARENTBANKACCOUNT, cp.BANKNAME, cp.BANKTRANSITNUMBER,
       cp.BANKACCOUNTNUMBER, ba.Address1 AS BANKSTMTMAILINGADDRESS1, ba.Address2 AS BANKSTMTMAILINGADDRESS2,
       ba.City AS BANKSTMTMAILINGCITY, ba.StateCd AS BANKSTMTMAILINGSTATECD, ba.ZIPCode AS BANKSTMTMAILINGZIPCODE,
       cp.UPDATERECORD, cp.CREATEUSERID, cp.CREATEDTTM, cp.MODIFYUSERID, cp.MODIFYDTTM, cp.EMAILADDRESS, cp.FAXNBR,
       cp.HEADQUARTERID
FROM CORPORATEPARENT cp
LEFT JOIN AddressCrossRef mx ON mx.TableName = 'CorpPrnt' AND mx.TableKey = cp.CORPORATEPARENTID AND mx.AddressType = 'Mail'
LEFT JOIN Address ma ON ma.AddressID = mx.AddressID
LEFT JOIN AddressCrossRef bx ON bx.TableName = 'CorpPrnt' AND bx.TableKey = cp.CORPORATEPARENTID AND bx.AddressType = 'Bank'
LEFT JOIN Address ba ON ba.AddressID = bx.AddressID;

-- V_EOD_BANKING_NEW_FI_ISSUANCE (a view in the product; a table here): Mapping/NewFIIssuanceMapping.vb
CREATE TABLE V_EOD_BANKING_NEW_FI_ISSUANCE (
    FoodInstrumentSetId int NULL,
    SerialNo varchar(8) NULL,
    FirstUseDate datetime NULL,
    LastUseDate datetime NULL,
    PrintedFDTU datetime NULL,
    ProgramCode varchar(1) NULL,
    PharmacyAllowed varchar(1) NULL,
    ComplianceBuy varchar(1) NULL,
    FoodInstrumentType varchar(10) NULL
);

-- V_EOD_BANKING_NEW_FI_ISSUANCE_VELVIREX_FORMAT (a view in the product; a table here): Mapping/NewFIIssuanceMappingVelvirexFormat.vb
CREATE TABLE V_EOD_BANKING_NEW_FI_ISSUANCE_VELVIREX_FORMAT (
    FoodInstrumentSetId int NULL,
    SerialNo varchar(8) NULL,
    FirstUseDate datetime NULL,
    LastUseDate datetime NULL,
    PrintedFDTU datetime NULL,
    ProgramCode varchar(1) NULL,
    PharmacyAllowed varchar(1) NULL,
    ComplianceBuy varchar(1) NULL,
    FoodInstrumentType varchar(10) NULL,
    AgencyId varchar(5) NULL,
    StateWicId varchar(8) NULL
);

-- V_EOD_BANKING_VENDOR_FILE_INFO (a view in the product; a table here): Mapping/BankingVendorFileItemMapping.vb
CREATE TABLE V_EOD_BANKING_VENDOR_FILE_INFO (
    VendorId varchar(6) NOT NULL,
    PeerGroup int NULL,
    PharmacyInd varchar(1) NULL,
    BankTransitNumber varchar(25) NULL,
    AccountNumber varchar(25) NULL,
    VendorTradeName varchar(50) NULL,
    MailingAddress1 varchar(50) NULL,
    MailingAddress2 varchar(50) NULL,
    MailingCity varchar(30) NULL,
    MailingStateCd varchar(2) NULL,
    MailingZipCode varchar(9) NULL,
    PRIMARY KEY (VendorId)
);

-- V_EOD_STAMP_ISSUANCE (a view in the product; a table here): Mapping/StampIssuanceFileListItemMapping.vb
CREATE TABLE V_EOD_STAMP_ISSUANCE (
    VendorID varchar(6) NULL,
    StampIssuanceId int NULL,
    EffectiveDate datetime NULL,
    BankTermDate datetime NULL
);

-- V_FOODBASKETITEMS: Mapping/FoodBasketItemMapping.vb (059 VendorManager GetFoodBasketItems: 040 Peer Group Pricing's
-- Food Basket and Peer Group Average grids; V_VENDOR_FOODPRICES). Each food item of a peer group (PEERGROUPFOODITEM)
-- with its description, its basket flag and quantity, its prices, who changed it last and when, and its base food
-- category's order in the price survey.
CREATE VIEW V_FOODBASKETITEMS AS
SELECT p.DISTRIBUTIONITEMID, f.DESCRIPTION, p.PEERGROUP, p.FOODBASKET, p.FOODBASKETQTY AS QUANTITY, p.AVERAGEPRICE,
       p.OVERRIDEPRICE, p.MAXPRICE, COALESCE(p.MODIFYUSERID, p.CREATEUSERID) AS LASTMODIFIEDUSER,
       COALESCE(p.MODIFYDTTM, p.CREATEDTTM) AS LASTMODIFIEDDATE, c.PRICESURVEYSORTVALUE AS PriceSurveySortValue
FROM PEERGROUPFOODITEM p
JOIN FOODDISTRIBUTIONITEM f ON f.DISTRIBUTIONITEMID = p.DISTRIBUTIONITEMID
LEFT JOIN BASEFOODCATEGORY c ON c.BASEFOODCATEGORYID = f.BASEFOODCATEGORYID;

-- V_GETALLVENDOR (a view in the product; a table here): Mapping/AllVendorMapping.vb
CREATE TABLE V_GETALLVENDOR (
    VENDORID varchar(6) NOT NULL,
    TRADENAME varchar(50) NULL,
    PRIMARY KEY (VENDORID)
);

-- V_HIGH_RISK_VENDORS (a view in the product; a table here): Mapping/HighRiskReportListItemMapping.Vb
CREATE TABLE V_HIGH_RISK_VENDORS (
    VENDORID varchar(6) NULL,
    TradeName varchar(50) NULL,
    PeerGroupCode int NULL,
    PeerGroup varchar(50) NULL,
    HighRiskYearMonth varchar(6) NULL,
    HighRiskMonth varchar(2) NULL,
    HighRiskYear varchar(4) NULL,
    LoVar varchar(1) NULL,
    HighAvg varchar(1) NULL,
    HighCost varchar(1) NULL,
    Over10Percent varchar(1) NULL,
    FiveDollarOfMax varchar(1) NULL,
    WithIn85Percent varchar(1) NULL,
    PercentIncrease varchar(1) NULL,
    VolScore int NULL,
    RiskScore int NULL,
    Rank int NULL,
    Complaints int NULL,
    OutSideArea varchar(1) NULL
);

-- V_InvAuditsList (a view in the product; a table here): Mapping/InvAuditsListMapping.vb
CREATE TABLE V_InvAuditsList (
    VENDORID varchar(6) NULL,
    STAMPNUMBER varchar(7) NULL,
    TRADENAME varchar(50) NULL,
    InvAudit1ID int NULL,
    AuditDate1 varchar(10) NULL,
    InvAudit2ID int NULL,
    AuditDate2 varchar(10) NULL,
    CompletedDate datetime NULL
);

-- V_NO_MONITORINGVISIT (a view in the product; a table here): Mapping/VendorOnsiteVisitListItemMapping.vb
CREATE TABLE V_NO_MONITORINGVISIT (
    VendorId varchar(6) NULL,
    TradeName varchar(50) NULL,
    DATELASTONSITEVISIT datetime NULL,
    LASTVISITDATE datetime NULL,
    DATEINITCONTRACT datetime NULL,
    ReasonCode varchar(3) NULL,
    PHYSICALADDRESS1 varchar(50) NULL,
    PHYSICALADDRESS2 varchar(50) NULL,
    PHYSICALCITY varchar(30) NULL,
    PHYSICALZIPCODE varchar(9) NULL,
    PHYSICALSTATECD varchar(2) NULL
);

-- V_OUTSTANDING_VENDOR_APPLICATIONS (a view in the product; a table here): Mapping/OutstandingApplicationListItemMapping.vb
CREATE TABLE V_OUTSTANDING_VENDOR_APPLICATIONS (
    VENDORID varchar(6) NULL,
    VendorName varchar(50) NULL,
    PHYSICALADDRESS1 varchar(50) NULL,
    PHYSICALADDRESS2 varchar(50) NULL,
    PHYSICALCITY varchar(30) NULL,
    PHYSICALZIPCODE varchar(9) NULL,
    Municipality varchar(4) NULL,
    CountyCd varchar(3) NULL,
    Telephone varchar(10) NULL,
    CurrentStatus varchar(1) NULL,
    ApplicationSentDate datetime NULL,
    ApplicationReceivedDate datetime NULL,
    WicContactFirstName varchar(20) NULL,
    WicContactLastName varchar(25) NULL,
    WicContactSalutation varchar(20) NULL,
    WicContactTitle varchar(20) NULL,
    Description varchar(135) NULL
);

-- V_PEERGROUP_FOODPRICES (a view in the product; a table here): Mapping/VendorFoodPriceListItemWithPeerGroupMapping.vb
CREATE TABLE V_PEERGROUP_FOODPRICES (
    DESCRIPTION varchar(60) NULL,
    DISTRIBUTIONITEMID int NULL,
    Active varchar(1) NULL
);

-- V_REDEMPTION_HISTORY (a view in the product; a table here): Mapping/RedemptionHistoryListItemMapping.vb
CREATE TABLE V_REDEMPTION_HISTORY (
    VendorId varchar(6) NULL,
    CorporateParentId int NULL,
    MonthOfRedemption varchar(6) NULL,
    NumFIRedeemed int NULL,
    AmountOfFIRedeemed decimal(18,2) NULL
);

-- V_TERMINATED_VENDORS (059 Mapping/TerminatedVendorMapping.vb; VendorList's Terminated Vendors report): each vendor whose
-- status is Terminated (4, dictionary STATUS) with its physical (Phys) address, the date of its latest change to that
-- status (STATUSHISTORY, which the vendor's save writes on a status change) and its primary agency's name
-- (VENDORLAASSOCIATION PRIMARYAGENCY 'Y').
CREATE VIEW V_TERMINATED_VENDORS AS
SELECT v.VENDORID, v.TRADENAME AS VendorName, ad.PHYSICALADDRESS1, ad.PHYSICALADDRESS2,
       ad.PHYSICALCITY, ad.PHYSICALZIPCODE, sh.DATEOFCHANGE AS TerminationDate, a.NAME AS AgencyName
FROM VENDOR v
LEFT JOIN v_Vendor_Addresses ad ON v.VENDORID = ad.VendorID
LEFT JOIN STATUSHISTORY sh ON sh.STATUSHISTORYID = (SELECT h.STATUSHISTORYID FROM STATUSHISTORY h WHERE h.VENDORID = v.VENDORID
          AND h.STATUS = '4' ORDER BY h.DATEOFCHANGE DESC, h.STATUSHISTORYID DESC LIMIT 1)
LEFT JOIN VENDORLAASSOCIATION la ON la.VENDORID = v.VENDORID AND la.PRIMARYAGENCY = 'Y'
LEFT JOIN AGENCY a ON a.AGENCYID = la.AGENCYID
WHERE v.CURRENTSTATUS = '4';

-- V_TIP_REPORT (a view in the product; a table here): Mapping/TipReportListItemMapping.vb
CREATE TABLE V_TIP_REPORT (
    VENDORID varchar(6) NULL,
    TRADENAME varchar(50) NULL,
    PHYSICALADDRESS1 varchar(50) NULL,
    PHYSICALADDRESS2 varchar(50) NULL,
    PHYSICALCITY varchar(30) NULL,
    PHYSICALZIPCODE varchar(9) NULL,
    STORETYPEID int NULL,
    MONITORINGVISITPERFORMED varchar(1) NULL,
    avgwicredemption decimal(18,2) NULL,
    contractstartdate datetime NULL,
    traffick varchar(1) NULL,
    auditperformed varchar(1) NULL,
    trainingperformed varchar(1) NULL,
    sanctionissued varchar(1) NULL,
    CONTRACTNOTRENEWED varchar(1) NULL,
    DISQUALIFICATIONREASON varchar(1) NULL,
    REFERREDTOFSP varchar(1) NULL,
    complianceperformed varchar(1) NULL,
    highrisk varchar(1) NULL,
    overcharged varchar(1) NULL,
    fsauthorizationnumber varchar(6) NULL,
    authorizationdate datetime NULL,
    SUBSTITUTEDFOOD varchar(1) NULL,
    SUBSTITUTEDNONFOOD varchar(1) NULL,
    OTHERVIOLATIONS varchar(1) NULL,
    DATEINITCONTRACT datetime NULL,
    PHYSICALSTATECD varchar(2) NULL
);

-- V_TRAINING_HISTORY: Mapping/TrainingHistoryReportListItemMapping.vb (VendorList > Reports > Vendor Training History);
-- each training a vendor attended (TRAININGATTENDED, as Training Attended saves it), with the vendor's trade name and
-- physical address and the training type's description.
CREATE VIEW V_TRAINING_HISTORY AS
SELECT t.VENDORID AS VENDORID, v.TRADENAME AS VendorName, ad.PHYSICALADDRESS1, ad.PHYSICALADDRESS2,
       ad.PHYSICALCITY, ad.PHYSICALZIPCODE, t.FISCALYEAR AS FiscalYear, t.DATEATTENDED AS DateAttended,
       d.DESCRIPTION AS Description
FROM TRAININGATTENDED t
JOIN VENDOR v ON v.VENDORID = t.VENDORID
LEFT JOIN v_Vendor_Addresses ad ON t.VENDORID = ad.VendorID
LEFT JOIN REFERENCEDICTIONARY d ON d.CATEGORY = 'TRAININGTYPE' AND d.EXTERNALID = t.TRAININGTYPE
WHERE t.ATTENDED = 'Y';

-- V_TRAINING_ROSTER (a view in the product; a table here): Mapping/AnnualTrainingRosterItemMapping.vb
CREATE TABLE V_TRAINING_ROSTER (
    VENDORID varchar(6) NULL,
    AgencyId varchar(3) NULL,
    VendorName varchar(50) NULL,
    PHYSICALADDRESS1 varchar(50) NULL,
    PHYSICALADDRESS2 varchar(50) NULL,
    PHYSICALCITY varchar(30) NULL,
    PHYSICALZIPCODE varchar(9) NULL,
    AgencyName varchar(50) NULL,
    StateCode varchar(2) NULL,
    ServiceSiteId varchar(3) NULL,
    ServiceSiteName varchar(50) NULL
);

-- V_TRAINING_ROSTER_FOR_SS (a view in the product; a table here): Mapping/AnnualTrainingRosterItemMapping.vb
CREATE TABLE V_TRAINING_ROSTER_FOR_SS (
    VENDORID varchar(6) NULL,
    AgencyId varchar(3) NULL,
    VendorName varchar(50) NULL,
    PHYSICALADDRESS1 varchar(50) NULL,
    PHYSICALADDRESS2 varchar(50) NULL,
    PHYSICALCITY varchar(30) NULL,
    PHYSICALZIPCODE varchar(9) NULL,
    AgencyName varchar(50) NULL,
    StateCode varchar(2) NULL,
    ServiceSiteId varchar(3) NULL,
    ServiceSiteName varchar(50) NULL
);

-- V_UNVOIDED_FOOD_INSTRUMENTS (059 Mapping/UnVoidedFoodInstrumentListItemMapping.vb; VendorManager.HasUnvoidedChecks, the
-- Void button of 064 frmComplianceBuyWizard): each food instrument not voided, by its set's participant.
CREATE VIEW V_UNVOIDED_FOOD_INSTRUMENTS AS
SELECT s.STATEWICID, f.VOIDREASON, f.VOIDEDDATE, f.MODIFYUSERID, f.MODIFYDTTM
FROM FOODINSTRUMENT f
JOIN FOODINSTRUMENTSET s ON s.FOODINSTRUMENTSETID = f.FOODINSTRUMENTSETID
WHERE f.VOIDEDDATE IS NULL;

-- V_VENDORLIST (059 Mapping/VendorListItemMapping.vb; VendorList's search, uspVendorSearch): each vendor with its
-- physical (Phys) and mailing (Mail) address (AddressCrossRef of table VENDOR), its county's name (NAME), the
-- description of its status (dictionary STATUS), its peer group's and its corporate parent's names.
CREATE VIEW V_VENDORLIST AS
SELECT v.VENDORID, v.CORPORATEPARENTID, v.PEERGROUP, v.TRADENAME, pa.Address1 AS PHYSICALADDRESS, pa.City AS PHYSICALCITY,
       pa.City AS CITY, pa.ZIPCode AS PHYSICALZIPCODE, COALESCE(pa.CountyCd, v.HEALTHCOUNTYCD) AS COUNTYCD,
       pa.LegalMunicipalityID AS MUNICIPALITY, v.FSAUTHORIZATIONNUMBER, v.CURRENTSTATUS, v.STAMPNUMBER, co.NAME,
       st.DESCRIPTION AS STATUS, v.STORETYPEID, v.EMAILADDRESS, v.FAXNBR, pg.DESCRIPTION AS PEERGROUPDESCRIPTION,
       cp.NAME AS CORPORATEPARENTNAME, pa.StateCd AS PHYSICALSTATECD, ma.Address1 AS MAILINGADDRESS, ma.City AS MAILINGCITY,
       ma.StateCd AS MAILINGSTATECD, ma.ZIPCode AS MAILINGZIPCODE
FROM VENDOR v
LEFT JOIN AddressCrossRef px ON px.TableName = 'VENDOR' AND px.TableKey = v.VENDORID AND px.AddressType = 'Phys'
LEFT JOIN Address pa ON pa.AddressID = px.AddressID
LEFT JOIN AddressCrossRef mx ON mx.TableName = 'VENDOR' AND mx.TableKey = v.VENDORID AND mx.AddressType = 'Mail'
LEFT JOIN Address ma ON ma.AddressID = mx.AddressID
LEFT JOIN COUNTY co ON co.COUNTYCD = COALESCE(pa.CountyCd, v.HEALTHCOUNTYCD)
LEFT JOIN REFERENCEDICTIONARY st ON st.CATEGORY = 'STATUS' AND st.EXTERNALID = v.CURRENTSTATUS
LEFT JOIN PEERGROUP pg ON pg.PEERGROUP = v.PEERGROUP
LEFT JOIN CORPORATEPARENT cp ON cp.CORPORATEPARENTID = v.CORPORATEPARENTID;

-- V_VENDORLISTING (a view in the product; a table here): Mapping/VendorListingMapping.vb
CREATE TABLE V_VENDORLISTING (
    VENDORID varchar(6) NULL,
    PEERGROUP int NULL,
    TRADENAME varchar(50) NULL,
    PHYSICALADDRESS1 varchar(50) NULL,
    PHYSICALCITY varchar(30) NULL,
    PHYSICALSTATECD varchar(2) NULL,
    PHYSICALZIPCODE varchar(9) NULL,
    CURRENTSTATUS varchar(1) NULL,
    REINSTATEDATE datetime NULL,
    TERMINATIONDATE datetime NULL
);

-- V_VendorParticipantRatio (a view in the product; a table here): Mapping/VendorParticipantRatioMapping.vb
CREATE TABLE V_VendorParticipantRatio (
    ZIP varchar(9) NULL,
    Vendor varchar(50) NULL,
    ParticipantCount int NULL,
    VendorID varchar(6) NULL,
    PHYSICALCITY varchar(30) NULL,
    MONTHOFREDEMPTION varchar(6) NULL,
    CountyCd varchar(3) NULL
);

-- V_VENDORPROFILE (059 Mapping/VendorProfileListItemMapping.vb; VendorFolder's printed profile): each vendor with its
-- physical (Phys) and mailing (Mail) address, its county's name, the descriptions of its status and peer group;
-- its gross sales and square footage as decimals, the profile's properties.
CREATE VIEW V_VENDORPROFILE AS
SELECT v.ACCOUNTNUMBER, v.ANNUALFOODSALES, CAST(v.ANNUALGROSSSALES AS decimal(18,2)) AS ANNUALGROSSSALES, v.ANNUALNONFOODSALES, NULL AS AUTHORIZEDAGENTFIRSTNAME,
       NULL AS AUTHORIZEDAGENTLASTNAME, v.BANKNAME, v.BANKTRANSITNUMBER, v.CASHIERS, v.CENSUSTRACT, v.CHECKOUTREGISTERS,
       v.CONTRACTSTARTDATE, co.NAME AS COUNTY, v.DATEINITCONTRACT, v.DIRECTIONS, v.ELECTRONICSCANNERS, v.FEDERALTAXNUMBER,
       ma.Address1 AS MAILINGADDRESS1, ma.Address2 AS MAILINGADDRESS2, ma.City AS MAILINGCITY, ma.StateCd AS MAILINGSTATECD,
       ma.ZIPCode AS MAILINGZIPCODE, ad.PHYSICALADDRESS1, ad.PHYSICALADDRESS2, ad.PHYSICALCITY,
       ad.PHYSICALSTATECD, ad.PHYSICALZIPCODE, v.EMAILADDRESS, v.FAXNBR, CAST(v.SQUAREFOOTAGE AS decimal(18,2)) AS SQUAREFOOTAGE, v.STAMPNUMBER,
       v.STATESALESTAXNUMBER, v.TELEPHONE, v.TRADENAME, v.VENDORID, NULL AS WICCONTACTFIRSTNAME, NULL AS WICCONTACTLASTNAME,
       NULL AS FRIDAYCLOSE, NULL AS FRIDAYOPEN, v.CREATEDTTM, v.CREATEUSERID, NULL AS MONDAYCLOSE, NULL AS MONDAYOPEN,
       NULL AS SATURDAYCLOSE, NULL AS SATURDAYOPEN, NULL AS SUNDAYCLOSE, NULL AS SUNDAYOPEN, NULL AS THURSDAYCLOSE,
       NULL AS THURSDAYOPEN, NULL AS TUESDAYCLOSE, NULL AS TUESDAYOPEN, v.UPDATERECORD, NULL AS WEDNESDAYCLOSE,
       NULL AS WEDNESDAYOPEN, st.DESCRIPTION AS VENDORSTATUS, pg.DESCRIPTION AS PEERGROUPDESCRIPTION, NULL AS STORETYPE,
       NULL AS OWNERTYPE, NULL AS KOSHERVALUE, NULL AS GROCERYSUPPLIER, NULL AS NAME, NULL AS EVENTSANCTIONS,
       NULL AS FOLLOWUPSANCTIONS, NULL AS MILKWHOLESALER, NULL AS PHARMACYWHOLESALER, NULL AS FORMULAWHOLESALER,
       NULL AS SHAREDCLINICS, NULL AS OTHERWICPROGRAMS
FROM VENDOR v
LEFT JOIN v_Vendor_Addresses ad ON v.VENDORID = ad.VendorID
LEFT JOIN AddressCrossRef mx ON mx.TableName = 'VENDOR' AND mx.TableKey = v.VENDORID AND mx.AddressType = 'Mail'
LEFT JOIN Address ma ON ma.AddressID = mx.AddressID
LEFT JOIN COUNTY co ON co.COUNTYCD = COALESCE(ad.COUNTYCD, v.HEALTHCOUNTYCD)
LEFT JOIN REFERENCEDICTIONARY st ON st.CATEGORY = 'STATUS' AND st.EXTERNALID = v.CURRENTSTATUS
LEFT JOIN PEERGROUP pg ON pg.PEERGROUP = v.PEERGROUP;

-- V_VENDORPROFILE_REDEMPTION_HISTORY (059 Mapping/VendorProfileRedemptionListItemMapping.vb; VendorFolder's printed
-- profile): each vendor's benefits redeemed a month (REDEMPTIONHISTORY), the amount as its total.
CREATE VIEW V_VENDORPROFILE_REDEMPTION_HISTORY AS
SELECT VENDORID, MONTHOFREDEMPTION, CREATEDTTM, AMOUNTOFFIREDEEMED AS TOTALAMTREEDEMED
FROM REDEMPTIONHISTORY;

-- V_VENDORS_BY_COUNTY: Mapping/VendorByCountyListItemMapping.vb (VendorList > Reports > Vendor By County); each month's
-- redemptions of a vendor (REDEMPTIONHISTORY) with its trade name, peer group and physical address, its municipality
-- and county.
CREATE VIEW V_VENDORS_BY_COUNTY AS
SELECT r.VENDORID AS VendorId, v.TRADENAME AS VendorName, a.Address1 AS PhysicalAddress1, a.Address2 AS PhysicalAddress2,
       a.City AS PhysicalCity, a.ZIPCode AS PhysicalZipCode, a.LegalMunicipalityID AS MunicipalityId, m.NAME AS MunicipalityName,
       pg.DESCRIPTION AS PeerGroup, a.CountyCd AS CountyCd, c.NAME AS CountyName, r.AMOUNTOFFIREDEEMED AS AmountOfFIRedeemed,
       r.MONTHOFREDEMPTION AS MonthOfRedemption
FROM REDEMPTIONHISTORY r
JOIN VENDOR v ON v.VENDORID = r.VENDORID
LEFT JOIN PEERGROUP pg ON pg.PEERGROUP = v.PEERGROUP
LEFT JOIN AddressCrossRef x ON x.TableName = 'VENDOR' AND x.TableKey = r.VENDORID AND x.AddressType = 'Phys'
LEFT JOIN Address a ON a.AddressID = x.AddressID
LEFT JOIN LEGALMUNICIPALITY m ON m.LEGALMUNICIPALITYID = a.LegalMunicipalityID
LEFT JOIN COUNTY c ON c.COUNTYCD = a.CountyCd;

-- V_VENDOR_BILLING_STMT_REPORTITEMS: Mapping/VendorBillingStmtListItemMapping.vb (059 VendorManager
-- GetVendorBillingStatementData: 040 batch details' Print Statement). Each voucher of a batch (VOUCHERRECONCILIATION),
-- once per rejection reason it has (VOUCHERRECONCILIATIONREJECTION, the REJECTREASON text), with the batch's count and
-- totals and the vendor's name, telephone and physical address.
CREATE VIEW V_VENDOR_BILLING_STMT_REPORTITEMS AS
SELECT b.VENDORID, v.TRADENAME, ad.PHYSICALADDRESS1, ad.PHYSICALADDRESS2, ad.PHYSICALCITY,
       ad.PHYSICALSTATECD, ad.PHYSICALZIPCODE, v.TELEPHONE, r.SERIALNO, b.VOUCHERBATCHID,
       b.NUMBERVOUCHERS, r.REJECTVOUCHER, r.PRESENTMENTAMT, r.PAIDAMT, b.DATEOPENED, j.REJECTIONCODE,
       b.TOTALPRESENTMENTAMT, b.TOTALPAIDAMT, d.DESCRIPTION AS REJECTIONREASON
FROM VOUCHERBATCH b
JOIN VOUCHERRECONCILIATION r ON r.VOUCHERBATCHID = b.VOUCHERBATCHID
LEFT JOIN VOUCHERRECONCILIATIONREJECTION j ON j.VOUCHERRECONCILIATIONID = r.VOUCHERRECONCILIATIONID
LEFT JOIN REFERENCEDICTIONARY d ON d.CATEGORY = 'REJECTREASON' AND d.EXTERNALID = j.REJECTIONCODE
LEFT JOIN VENDOR v ON v.VENDORID = b.VENDORID
LEFT JOIN v_Vendor_Addresses ad ON b.VENDORID = ad.VendorID;

-- V_VENDOR_CIVIL_MONEY_PENALTY_REPORTITEMS: Mapping/CivilMoneyPenaltyListItemMapping.vb (VendorList's Civil Money Penalties
-- report). Each penalty (VENDORCIVILMONEYPENALTY, saved under its follow-up activity by 064 frmCivilMoneyPenalty) with its
-- vendor's stamp number, name and physical address, and the checks of the collections below it (VENDORCOLLECTION, under
-- the penalty in FOLLOWUPRELATIONSHIP): their sum paid, the last received and the balance left.
CREATE VIEW V_VENDOR_CIVIL_MONEY_PENALTY_REPORTITEMS AS
SELECT c.VENDORID, v.STAMPNUMBER, v.TRADENAME, ad.PHYSICALADDRESS1, ad.PHYSICALADDRESS2,
       ad.PHYSICALCITY, ad.PHYSICALSTATECD, ad.PHYSICALZIPCODE, c.PENALTYDATE, c.STAFFMEMBER,
       c.DAYSDQ, c.PENALTYASSESSED, CAST(k.PAIDAMOUNT AS decimal(18,2)) AS PAIDAMOUNT, k.RECEIVEDDATE,
       CAST(c.PENALTYASSESSED - COALESCE(k.PAIDAMOUNT, 0) AS decimal(18,2)) AS UNPAIDAMOUNT
FROM VENDORCIVILMONEYPENALTY c
LEFT JOIN (SELECT r.PARENTFOLLOWUPACTIVITYID, SUM(n.CHECKAMOUNT) AS PAIDAMOUNT, MAX(n.CHECKRECEIVEDDATE) AS RECEIVEDDATE
           FROM FOLLOWUPRELATIONSHIP r JOIN VENDORCOLLECTION n ON n.COLLECTIONID = r.CHILDFOLLOWUPACTIVITYID
           GROUP BY r.PARENTFOLLOWUPACTIVITYID) k ON k.PARENTFOLLOWUPACTIVITYID = c.CIVILMONEYPENALTYID
LEFT JOIN VENDOR v ON v.VENDORID = c.VENDORID
LEFT JOIN v_Vendor_Addresses ad ON c.VENDORID = ad.VendorID;

-- V_VENDOR_COMPLAINT (059 Mapping/VendorComplaintReportListItemMapping.vb; VendorList's Vendor Complaints report): each
-- complaint (COMPLAINT, saved under its event by 064 frmComplaint) with its type, its vendor, the vendor's WIC contact
-- (ContactCrossRef of table VENDOR, type WicContact; its title and salutation by dictionaries VndTitle, Salutation), its
-- follow-up staff member's name, its Complaint Resolved date (RESOLVEDCOMPLAINT) and each follow-up of its event
-- (FOLLOWUPACTIVITY by EVENTRELATIONSHIP, named by its description or its type, dictionary EVENTTYPE) as its follow-up
-- action and date.
CREATE VIEW V_VENDOR_COMPLAINT AS
SELECT c.VENDORID AS VendorId, v.TRADENAME AS VendorName, COALESCE(tt.DESCRIPTION, wx.Title) AS WicContactTitle, wc.FirstName AS WicContactFirstName,
       wc.LastName AS WicContactLastName, COALESCE(sd.DESCRIPTION, wc.Salutation) AS WicContactSalutation,
       COALESCE(up.FIRSTNAME || ' ' || up.LASTNAME, c.FOLLOWUPUSERID) AS StaffName,
       c.COMPLAINTID AS ComplaintId, c.COMPLAINTTYPEID AS ComplaintTypeId, ct.DESCRIPTION AS ComplaintTypeDescription,
       c.RECEIVEDDATE AS ReceivedDate, rc.RESOLVEDDATE AS ResolvedDate,
       CASE WHEN rc.RESOLVEDCOMPLAINTID IS NULL THEN 'N' ELSE 'Y' END AS ComplaintResolved,
       COALESCE(fa.DESCRIPTION, ft.DESCRIPTION) AS FollowupAction, fa.STARTDATE AS FollowupDate
FROM COMPLAINT c
LEFT JOIN VENDOR v ON v.VENDORID = c.VENDORID
LEFT JOIN COMPLAINTTYPE ct ON ct.COMPLAINTTYPEID = c.COMPLAINTTYPEID
LEFT JOIN USERPROFILE up ON up.USERID = c.FOLLOWUPUSERID
LEFT JOIN ContactCrossRef wx ON wx.ContactCrossRefID = (SELECT MIN(x.ContactCrossRefID) FROM ContactCrossRef x
          WHERE UPPER(x.TableName) = 'VENDOR' AND x.TableKey = c.VENDORID AND UPPER(x.ContactType) = 'WICCONTACT' AND x.Active = 'Y')
LEFT JOIN Contact wc ON wc.ContactID = wx.ContactID
LEFT JOIN REFERENCEDICTIONARY tt ON tt.CATEGORY = 'VndTitle' AND tt.EXTERNALID = wx.Title
LEFT JOIN REFERENCEDICTIONARY sd ON sd.CATEGORY = 'Salutation' AND sd.EXTERNALID = wc.Salutation
LEFT JOIN RESOLVEDCOMPLAINT rc ON rc.RESOLVEDCOMPLAINTID = (SELECT MAX(er.FOLLOWUPACTIVITYID) FROM EVENTRELATIONSHIP er
          JOIN RESOLVEDCOMPLAINT r ON r.RESOLVEDCOMPLAINTID = er.FOLLOWUPACTIVITYID WHERE er.EVENTID = c.COMPLAINTID)
LEFT JOIN FOLLOWUPACTIVITY fa ON fa.FOLLOWUPACTIVITYID IN (SELECT er.FOLLOWUPACTIVITYID FROM EVENTRELATIONSHIP er WHERE er.EVENTID = c.COMPLAINTID)
LEFT JOIN REFERENCEDICTIONARY ft ON ft.CATEGORY = 'EVENTTYPE' AND ft.EXTERNALID = fa.TYPE;

-- V_VENDOR_FOODPRICES: the prices of the vendors' price lists (VENDORPRICE, VENDORPRICELIST), one row an item of a list, with
-- the item's description, category and active flag, and the food basket of the vendor's peer group (its average and
-- maximum price, quantity and price survey order, V_FOODBASKETITEMS) (Mapping/VendorFoodPriceListItemMapping.vb,
-- Mapping/VendorPriceListItemMapping.vb: the Food Pricing tab of 036 VendorFolder).
CREATE VIEW V_VENDOR_FOODPRICES AS
SELECT p.VENDORID, f.DESCRIPTION, f.BASEFOODCATEGORYID AS BaseFoodCategoryId, p.DISTRIBUTIONITEMID, p.VENDORPRICE AS VENDORQTYPRICE,
       p.VENDORPRICE, p.CURRENTPRICE, b.AVERAGEPRICE AS AVERAGEQTYPRICE, b.AVERAGEPRICE, b.MAXPRICE, COALESCE(b.FOODBASKET, 'N') AS FOODBASKET,
       b.QUANTITY AS FOODBASKETQTY, p.INCLUDEINAVG, f.ACTIVE AS Active, COALESCE(l.MODIFYDTTM, l.CREATEDTTM) AS LastUpdatedDate,
       p.PRICELISTDATE, l.USERID, COALESCE(b.PriceSurveySortValue, 0) AS PriceSurveySortValue
FROM VENDORPRICE p
JOIN VENDORPRICELIST l ON l.VENDORID = p.VENDORID AND l.PRICELISTDATE = p.PRICELISTDATE
JOIN FOODDISTRIBUTIONITEM f ON f.DISTRIBUTIONITEMID = p.DISTRIBUTIONITEMID
LEFT JOIN VENDOR v ON v.VENDORID = p.VENDORID
LEFT JOIN V_FOODBASKETITEMS b ON b.PEERGROUP = v.PEERGROUP AND b.DISTRIBUTIONITEMID = p.DISTRIBUTIONITEMID;

-- V_VENDOR_MONITORING_REPORTITEMS: Mapping/VendorMonitoringReportListItemMapping.vb (the Vendor Monitoring report); each
-- monitoring visit with its vendor, its monitor, its event's description, its reasons and each violation it recorded.
CREATE VIEW V_VENDOR_MONITORING_REPORTITEMS AS
SELECT mr.NAME AS StaffName, mv.VENDORID AS VendorId, v.TRADENAME AS VendorName, e.DESCRIPTION AS VisitType,
       mv.VISITDATE AS VisitDate,
       (SELECT GROUP_CONCAT(d.DESCRIPTION, ', ') FROM MONITORINGVISITREASON r
        JOIN REFERENCEDICTIONARY d ON d.CATEGORY = 'MONITORVISITREASON' AND d.EXTERNALID = r.REASONCODE
        WHERE r.MONITORINGVISITID = mv.MONITORINGVISITID) AS VisitReason,
       vt.DESCRIPTION AS ViolationDescription, vi.SANCTIONPOINTS AS SanctionPoints, mv.MONITORINGVISITID AS MonitoringVisitId
FROM MONITORINGVISIT mv
LEFT JOIN VENDOR v ON v.VENDORID = mv.VENDORID
LEFT JOIN MONITORRESOURCE mr ON mr.MONITORRESOURCEID = mv.MonitorResourceID
LEFT JOIN EVENT e ON e.EVENTID = mv.MONITORINGVISITID
LEFT JOIN VIOLATION vi ON vi.VIOLATIONID IN (SELECT er.FOLLOWUPACTIVITYID FROM EVENTRELATIONSHIP er WHERE er.EVENTID = mv.MONITORINGVISITID)
LEFT JOIN VIOLATIONTYPE vt ON vt.CATEGORY = vi.CATEGORY AND vt.VIOLATIONTYPEID = vi.VIOLATIONTYPEID;

-- V_VENDOR_MONITORING_SUBREPORTITEMS (a view in the product; a table here): Mapping/VendorViolationPointsListItemMapping.vb
CREATE TABLE V_VENDOR_MONITORING_SUBREPORTITEMS (
    VendorId varchar(6) NULL,
    SanctionPoints int NULL,
    ViolationTypeDescription varchar(135) NULL
);

-- V_VENDOR_OWNERS (059 Mapping/VendorOwnerListItemMapping.vb; VendorFolder's printed profile): each vendor's active
-- owners (ContactCrossRef 'Owner') by the contact's name.
CREATE VIEW V_VENDOR_OWNERS AS
SELECT CAST(x.TableKey AS varchar(6)) AS VENDORID, IFNULL(c.FirstName, '') || ' ' || IFNULL(c.LastName, '') AS OWNERNAME1,
       NULL AS OWNERNAME2, x.CreateDtTm AS CREATEDTTM
FROM ContactCrossRef x JOIN Contact c ON c.ContactID = x.ContactID
WHERE x.TableName = 'VENDOR' AND x.ContactType = 'Owner' AND x.Active = 'Y';

-- V_AUTHORIZED_VENDORS: Mapping/AuthorizedVendorListItemMapping.vb (040 Vendor Reports > Authorized Vendors): each vendor
-- authorized (AUTHORIZATIONDATE) and enrolled (status 3) with its primary local agency (VENDORLAASSOCIATION), physical
-- address (v_Vendor_Addresses), store contact (ContactCrossRef WICContact) and telephone.
CREATE VIEW V_AUTHORIZED_VENDORS AS
SELECT v.VENDORID AS VendorId, la.AGENCYID AS AgencyId, ag.NAME AS AgencyName, v.TRADENAME AS VendorName,
       ad.PHYSICALADDRESS1 AS PhysicalAddress1, ad.PHYSICALADDRESS2 AS PhysicalAddress2, ad.PHYSICALCITY AS PhysicalCity,
       ad.PHYSICALZIPCODE AS PhysicalZipCode, v.AUTHORIZATIONDATE AS EnrollmentDate, x.Title AS WICCONTACTTITLE,
       c.Salutation AS WICCONTACTSALUTATION, c.LastName AS WICCONTACTLASTNAME, c.FirstName AS WICCONTACTFIRSTNAME, v.TELEPHONE
FROM VENDOR v
LEFT JOIN v_Vendor_Addresses ad ON ad.VendorID = v.VENDORID
LEFT JOIN VENDORLAASSOCIATION la ON la.VENDORID = v.VENDORID AND la.PRIMARYAGENCY = 'Y'
LEFT JOIN AGENCY ag ON ag.AGENCYID = la.AGENCYID
LEFT JOIN ContactCrossRef x ON x.TableName = 'VENDOR' AND CAST(x.TableKey AS varchar(6)) = v.VENDORID AND UPPER(x.ContactType) = 'WICCONTACT'
LEFT JOIN Contact c ON c.ContactID = x.ContactID
WHERE v.CURRENTSTATUS = '3' AND v.AUTHORIZATIONDATE IS NOT NULL;

-- V_CORPORATE_STORES: Mapping/CorporateStoreMapping.vb (064 frmCorporateStoreListing): each store of a corporate parent
-- (VENDOR.CORPORATEPARENTID) with its physical address (v_Vendor_Addresses), a row a month (MMYYYY) of the food
-- instruments paid at it with their count and amount, or one row with no month where none were paid.
CREATE VIEW V_CORPORATE_STORES AS
SELECT v.VENDORID AS VendorId, v.TRADENAME AS VendorName, ad.PHYSICALADDRESS1, ad.PHYSICALADDRESS2, ad.PHYSICALCITY,
       ad.PHYSICALZIPCODE, v.CORPORATEPARENTID AS CorporateParentId, cp.NAME AS CorporareParentName,
       r.MonthOfRedemption, r.NumFIRedeemed, CAST(r.AmountOfFIRedeemed AS decimal(18,2)) AS AmountOfFIRedeemed
FROM VENDOR v
JOIN CORPORATEPARENT cp ON cp.CORPORATEPARENTID = v.CORPORATEPARENTID
LEFT JOIN v_Vendor_Addresses ad ON ad.VendorID = v.VENDORID
LEFT JOIN (SELECT VENDORID, strftime('%m%Y', PAIDDATE) AS MonthOfRedemption, COUNT(*) AS NumFIRedeemed, SUM(PAIDAMT) AS AmountOfFIRedeemed
           FROM FOODINSTRUMENT WHERE PAIDDATE IS NOT NULL AND PAIDAMT > 0
           GROUP BY VENDORID, strftime('%m%Y', PAIDDATE)) r ON r.VENDORID = v.VENDORID;

-- V_EVENTFOLLOWUP_ACTIONDATE: Mapping/FAEventActionDateListItemMapping.vb (040 Vendor Reports > Action Date Due): each
-- vendor event and follow-up activity with an action date, its type's description (REFERENCEDICTIONARY EVENTTYPE) and
-- the vendor's trade name and physical address (v_Vendor_Addresses).
CREATE VIEW V_EVENTFOLLOWUP_ACTIONDATE AS
SELECT v.VENDORID, v.TRADENAME, ad.PHYSICALADDRESS1, ad.PHYSICALADDRESS2, ad.PHYSICALCITY, ad.PHYSICALZIPCODE,
       r.DESCRIPTION AS EVENTFOLLOWUP, p.TYPE, p.ACTIONDATE, ad.PHYSICALSTATECD
FROM (SELECT VENDORID, TYPE, ACTIONDATE FROM EVENT UNION ALL SELECT VENDORID, TYPE, ACTIONDATE FROM FOLLOWUPACTIVITY) p
JOIN VENDOR v ON v.VENDORID = p.VENDORID
LEFT JOIN v_Vendor_Addresses ad ON ad.VendorID = v.VENDORID
LEFT JOIN REFERENCEDICTIONARY r ON r.CATEGORY = 'EVENTTYPE' AND r.EXTERNALID = CAST(p.TYPE AS varchar(10))
WHERE p.ACTIONDATE IS NOT NULL;

-- V_ROUTINE_MONITORING_SCHEDULE: Mapping/RoutineMonitoringReportListItemMapping.vb (059 GetRoutineMonitoringReportListItems,
-- which keeps status 3 and 7 and draws the percentage): each vendor with its physical address (v_Vendor_Addresses), its
-- staff member (VENDOR.USERID), its status and its primary local agency (VENDORLAASSOCIATION).
CREATE VIEW V_ROUTINE_MONITORING_SCHEDULE AS
SELECT v.VENDORID AS VendorId, v.TRADENAME AS VendorName, ad.PHYSICALADDRESS1, ad.PHYSICALADDRESS2, ad.PHYSICALCITY,
       ad.PHYSICALZIPCODE, v.USERID AS Staff, la.PRIMARYAGENCY AS IsPrimaryAgency, ag.NAME AS AgencyName, v.CURRENTSTATUS
FROM VENDOR v
LEFT JOIN v_Vendor_Addresses ad ON ad.VendorID = v.VENDORID
LEFT JOIN VENDORLAASSOCIATION la ON la.VENDORID = v.VENDORID AND la.PRIMARYAGENCY = 'Y'
LEFT JOIN AGENCY ag ON ag.AGENCYID = la.AGENCYID;

-- V_STATE_REGISTRATION_LISTING: Mapping/StateRegistrationListItemMapping.vb (059 VendorManager.ReportListsAndInventoryAudit
-- GetStateRegistrationListItems, the rows enrolled before the month's first day; 040 Vendor Reports > Monthly State
-- Registration Listing and Summary): each vendor with its physical address (v_Vendor_Addresses), each of its local
-- agencies (VENDORLAASSOCIATION), its status and peer group, its authorization date as its enrollment date and its
-- latest change to Terminated (STATUSHISTORY status 4). The schema keeps no vendor termination reason: ReasonCode and
-- ReasonDescription stay NULL.
CREATE VIEW V_STATE_REGISTRATION_LISTING AS
SELECT v.VENDORID AS VendorId, v.TRADENAME AS VendorName, ad.PHYSICALADDRESS1 AS PhysicalAddress1,
       ad.PHYSICALADDRESS2 AS PhysicalAddress2, ad.PHYSICALCITY AS PhysicalCity, ad.PHYSICALZIPCODE AS PhysicalZipCode,
       la.AGENCYID AS AgencyId, la.PRIMARYAGENCY AS IsPrimaryAgency, v.CURRENTSTATUS AS CurrentStatus,
       pg.DESCRIPTION AS PeerGroup, v.AUTHORIZATIONDATE AS EnrollmentDate,
       (SELECT MAX(h.DATEOFCHANGE) FROM STATUSHISTORY h WHERE h.VENDORID = v.VENDORID AND h.STATUS = '4') AS TerminationDate,
       NULL AS ReasonCode, NULL AS ReasonDescription
FROM VENDOR v
LEFT JOIN v_Vendor_Addresses ad ON ad.VendorID = v.VENDORID
LEFT JOIN VENDORLAASSOCIATION la ON la.VENDORID = v.VENDORID
LEFT JOIN PEERGROUP pg ON pg.PEERGROUP = v.PEERGROUP;

-- V_VENDOR_NO_REDEMPTIONS: Mapping/VendorNoRedemptionListItemMapping.vb (059 VendorManager
-- GetVendorsWithNoRedemptionsInLast90Days; 040 Vendor Reports > Vendors With No Redemptions In Last 90 Days): each
-- authorized vendor (status 3) with its physical address (v_Vendor_Addresses), contract start date, status and the date
-- of its latest paid food instrument (FOODINSTRUMENT PAIDDATE, NULL where none), where none was paid in the last 90 days.
CREATE VIEW V_VENDOR_NO_REDEMPTIONS AS
SELECT v.VENDORID, v.TRADENAME, ad.PHYSICALADDRESS1, ad.PHYSICALCITY, ad.PHYSICALSTATECD, ad.PHYSICALZIPCODE,
       v.CONTRACTSTARTDATE, p.PAIDDATE, v.CURRENTSTATUS
FROM VENDOR v
LEFT JOIN v_Vendor_Addresses ad ON ad.VendorID = v.VENDORID
LEFT JOIN (SELECT VENDORID, MAX(PAIDDATE) AS PAIDDATE FROM FOODINSTRUMENT GROUP BY VENDORID) p ON p.VENDORID = v.VENDORID
WHERE v.CURRENTSTATUS = '3' AND (p.PAIDDATE IS NULL OR p.PAIDDATE < date('now', 'localtime', '-90 days'));

-- V_VENDOR (059 VendorManager GetVendorParticipantRatios; VendorList > Reports > Vendor Participant Ratio): each vendor
-- with its physical address and county (v_Vendor_Addresses).
CREATE VIEW V_VENDOR AS
SELECT v.*, ad.PHYSICALADDRESS1, ad.PHYSICALADDRESS2, ad.PHYSICALCITY, ad.PHYSICALSTATECD, ad.COUNTYCD
FROM VENDOR v LEFT JOIN v_Vendor_Addresses ad ON ad.VendorID = v.VENDORID;

-- V_HIGH_COST_FOODINSTRUMENT_SUMMARY_BYVENDOR, _BYFITYPE: the query text of the High Cost Vendor Summary reports (059
-- HighCostVendorSummaryByVendor / ByFIType.GetDataset, from 040 frmVendorReports; the caller fills STARTDATE and ENDDATE,
-- MM/dd/yyyy, and the state's VNDR_HICOST_VNDR_SUM_AVG_PRICE_DIFF and VNDR_HICOST_VNDR_SUM_MIN_NUM_FI): each vendor's
-- instruments of a type paid in the dates, at least the fewest, whose average paid is at least the percent above its
-- peer group's average price of the type (PEERGROUPFOODINSTTYPEPRICE), ranked in the peer group and type by that average,
-- shared where the vendor is associated with two or more local agencies (VENDORLAASSOCIATION).
CREATE VIEW V_HIGH_COST_FOODINSTRUMENT_SUMMARY_BYVENDOR AS
SELECT 'SELECT h.PeerGroup, h.PeerGroupDesc, h.VendorId, h.VendorDesc, h.FoodInstrumentType,
 RANK() OVER (PARTITION BY h.PeerGroup, h.FoodInstrumentType ORDER BY h.AVGPRICE DESC) AS Rank, h.FINo, h.TotalVal, h.AVGPRICE, h.PeerGroupAvg,
 CASE WHEN (SELECT COUNT(*) FROM VENDORLAASSOCIATION la WHERE la.VENDORID = h.VendorId) >= 2 THEN ''Y'' ELSE ''N'' END AS SHARED
FROM (SELECT CAST(fi.PEERGROUP AS varchar(2)) AS PeerGroup, pg.DESCRIPTION AS PeerGroupDesc, fi.VENDORID AS VendorId, v.TRADENAME AS VendorDesc,
  fi.FOODINSTRUMENTTYPE AS FoodInstrumentType, COUNT(*) AS FINo, SUM(fi.PAIDAMT) AS TotalVal, ROUND(SUM(fi.PAIDAMT) / COUNT(*), 2) AS AVGPRICE,
  p.AVGPRICE AS PeerGroupAvg
 FROM FOODINSTRUMENT fi JOIN VENDOR v ON v.VENDORID = fi.VENDORID JOIN PEERGROUP pg ON pg.PEERGROUP = fi.PEERGROUP
 JOIN PEERGROUPFOODINSTTYPEPRICE p ON p.FOODINSTRUMENTTYPE = fi.FOODINSTRUMENTTYPE AND p.PEERGROUP = fi.PEERGROUP
 WHERE CAST(fi.PAIDDATE AS DATE) BETWEEN ''STARTDATE'' AND ''ENDDATE'' AND fi.PAIDAMT > 0
 GROUP BY fi.PEERGROUP, pg.DESCRIPTION, fi.VENDORID, v.TRADENAME, fi.FOODINSTRUMENTTYPE, p.AVGPRICE) h
WHERE h.FINo >= MINFIDEFINEDINSTATEBUSINESSRULE AND h.PeerGroupAvg > 0 AND h.AVGPRICE >= h.PeerGroupAvg * (100.0 + PERCENTAGEDEFINEDINSBR) / 100
ORDER BY h.PeerGroup, h.VendorId, h.FoodInstrumentType' AS SQLTEXT;

CREATE VIEW V_HIGH_COST_FOODINSTRUMENT_SUMMARY_BYFITYPE AS
SELECT 'SELECT h.PeerGroup, h.PeerGroupDesc, h.FoodInstrumentType, h.VendorId, h.VendorDesc,
 CASE WHEN (SELECT COUNT(*) FROM VENDORLAASSOCIATION la WHERE la.VENDORID = h.VendorId) >= 2 THEN ''Y'' ELSE ''N'' END AS SHARED,
 RANK() OVER (PARTITION BY h.PeerGroup, h.FoodInstrumentType ORDER BY h.AVGPRICE DESC) AS Rank, h.FINo, h.TotalVal, h.AVGPRICE, h.PeerGroupAvg,
 ROUND((h.AVGPRICE - h.PeerGroupAvg) * 100 / h.PeerGroupAvg, 2) AS PctDiff
FROM (SELECT CAST(fi.PEERGROUP AS varchar(2)) AS PeerGroup, pg.DESCRIPTION AS PeerGroupDesc, fi.VENDORID AS VendorId, v.TRADENAME AS VendorDesc,
  fi.FOODINSTRUMENTTYPE AS FoodInstrumentType, COUNT(*) AS FINo, SUM(fi.PAIDAMT) AS TotalVal, ROUND(SUM(fi.PAIDAMT) / COUNT(*), 2) AS AVGPRICE,
  p.AVGPRICE AS PeerGroupAvg
 FROM FOODINSTRUMENT fi JOIN VENDOR v ON v.VENDORID = fi.VENDORID JOIN PEERGROUP pg ON pg.PEERGROUP = fi.PEERGROUP
 JOIN PEERGROUPFOODINSTTYPEPRICE p ON p.FOODINSTRUMENTTYPE = fi.FOODINSTRUMENTTYPE AND p.PEERGROUP = fi.PEERGROUP
 WHERE CAST(fi.PAIDDATE AS DATE) BETWEEN ''STARTDATE'' AND ''ENDDATE'' AND fi.PAIDAMT > 0
 GROUP BY fi.PEERGROUP, pg.DESCRIPTION, fi.VENDORID, v.TRADENAME, fi.FOODINSTRUMENTTYPE, p.AVGPRICE) h
WHERE h.FINo >= MINFIDEFINEDINSTATEBUSINESSRULE AND h.PeerGroupAvg > 0 AND h.AVGPRICE >= h.PeerGroupAvg * (100.0 + PERCENTAGEDEFINEDINSBR) / 100
ORDER BY h.PeerGroup, h.FoodInstrumentType, Rank, h.VendorId' AS SQLTEXT;

-- V_PREPAYMENT_EDIT_COST_SAVINGS: the query text of the Pre-Payment Edit Cost Savings report (059 PrepaymentEditCostSaving
-- .GetDataset, from 040 frmVendorReports; the caller fills STARTDT and ENDDT): the instruments paid in the dates (more than 0)
-- that the pre-payment edit rejected (FOODINSTRUMENTREJECTION), with their amounts presented and paid and their maximum, the
-- sum of the maximum prices of their items in their peer group in force at the end (PEERGROUPFOODITEMHISTORY).
CREATE VIEW V_PREPAYMENT_EDIT_COST_SAVINGS AS
SELECT 'SELECT CAST(fi.PEERGROUP AS varchar(2)) AS Peer_Group, pg.DESCRIPTION AS Peer_Description, fi.VENDORID AS Vendor_Code,
 CAST(fi.FOODINSTRUMENTID AS varchar(8)) AS FI_Number, fi.FOODINSTRUMENTTYPE AS FI_Type, fi.PRESENTMENTAMT AS Presentment_Amount,
 fi.PAIDAMT AS Actual_Amount, m.Maximum_Amount
FROM FOODINSTRUMENT fi JOIN PEERGROUP pg ON pg.PEERGROUP = fi.PEERGROUP
JOIN (SELECT fii.FOODINSTRUMENTID, SUM(ph.MAXPRICE) AS Maximum_Amount
 FROM FOODINSTRUMENTITEM fii JOIN FOODINSTRUMENT f ON f.FOODINSTRUMENTID = fii.FOODINSTRUMENTID
 JOIN PEERGROUPFOODITEMHISTORY ph ON ph.PEERGROUP = f.PEERGROUP AND ph.DISTRIBUTIONITEMID = fii.DISTRIBUTIONITEMID
 WHERE CONVERT(datetime, ph.CHANGEDTTIME) = (SELECT MAX(CONVERT(datetime, h.CHANGEDTTIME)) FROM PEERGROUPFOODITEMHISTORY h
  WHERE h.PEERGROUP = ph.PEERGROUP AND h.DISTRIBUTIONITEMID = ph.DISTRIBUTIONITEMID AND CONVERT(datetime, h.CHANGEDTTIME) <= ''ENDDT'')
 GROUP BY fii.FOODINSTRUMENTID) m ON m.FOODINSTRUMENTID = fi.FOODINSTRUMENTID
WHERE CAST(fi.PAIDDATE AS DATE) BETWEEN ''STARTDT'' AND ''ENDDT'' AND fi.PAIDAMT > 0
 AND EXISTS (SELECT 1 FROM FOODINSTRUMENTREJECTION r WHERE r.FOODINSTRUMENTID = fi.FOODINSTRUMENTID)
ORDER BY fi.PEERGROUP, fi.VENDORID, fi.FOODINSTRUMENTID' AS SQLTEXT;

-- v_Owner (059 VendorManager GetOwner, GetOwners, GetVendorOwners; 066 frmOwners): each vendor's owner (ContactCrossRef of
-- table VENDOR, type Owner, which 064 frmOwnerInfo writes) with its contact, its physical address (AddressCrossRef of
-- table ContactXR, type Phys) and the vendor's trade name.
CREATE VIEW v_Owner AS
SELECT x.ContactCrossRefID, CAST(x.TableKey AS varchar(6)) AS VendorID, v.TRADENAME AS VendorName, c.Salutation, c.LastName,
       c.FirstName, c.MiddleInitial, a.Address1, a.Address2, a.City, a.StateCd AS StateCD, a.ZIPCode, c.Telephone, c.SSN,
       c.NonWICStores, c.WICStores, NULL AS UpdateRecord, c.CreateUserID, c.CreateDtTm, c.ModifyUserID, c.ModifyDtTm,
       c.ContactID, ax.AddressCrossRefID, a.AddressID
FROM ContactCrossRef x JOIN Contact c ON c.ContactID = x.ContactID
LEFT JOIN VENDOR v ON v.VENDORID = CAST(x.TableKey AS varchar(6))
LEFT JOIN AddressCrossRef ax ON ax.TableName = 'ContactXR' AND ax.TableKey = CAST(x.ContactCrossRefID AS varchar(10)) AND ax.AddressType = 'Phys'
LEFT JOIN Address a ON a.AddressID = ax.AddressID
WHERE x.TableName = 'VENDOR' AND x.ContactType = 'Owner';

-- V_VENDOR_PENDING_PRICELISTITEMS: Mapping/VendorPendingPriceListItemsMapping.vb (VendorList > Reports > Vendors with
-- Pending Price Lists); each price list of a vendor (VENDORPRICELIST, as the folder's Food Pricing saves it) with the
-- vendor's trade name, telephone and physical address.
CREATE VIEW V_VENDOR_PENDING_PRICELISTITEMS AS
SELECT p.VENDORID AS VendorId, v.TRADENAME AS TradeName, ad.PHYSICALADDRESS1 AS PhysicalAddress1, ad.PHYSICALADDRESS2 AS PhysicalAddress2,
       ad.PHYSICALCITY AS PhysicalCity, ad.PHYSICALZIPCODE AS PhysicalZipCode, v.TELEPHONE AS TelePhone, p.PRICELISTDATE AS PricelistDate
FROM VENDORPRICELIST p
JOIN VENDOR v ON v.VENDORID = p.VENDORID
LEFT JOIN v_Vendor_Addresses ad ON p.VENDORID = ad.VendorID;

-- V_VENDOR_RANKING_BY_CHECKS_REDEEMED: Mapping/VendorRankingListItemMapping.vb (VendorList > Reports > Vendor Ranking by
-- Number / Value of Checks Redeemed); each month's redemptions of a vendor (REDEMPTIONHISTORY) with its peer group, trade
-- name, physical address and primary local agency.
CREATE VIEW V_VENDOR_RANKING_BY_CHECKS_REDEEMED AS
SELECT v.PEERGROUP AS PEERGROUP, pg.DESCRIPTION AS DESCRIPTION, v.TRADENAME AS TRADENAME, r.VENDORID AS VENDORID,
       ad.PHYSICALADDRESS1, ad.PHYSICALADDRESS2, ad.PHYSICALCITY, ad.PHYSICALSTATECD,
       ad.PHYSICALZIPCODE,
       (SELECT MIN(la.AGENCYID) FROM VENDORLAASSOCIATION la WHERE la.VENDORID = r.VENDORID AND la.PRIMARYAGENCY = 'Y') AS AGENCYID,
       r.MONTHOFREDEMPTION AS MONTHOFREDEMPTION, r.NUMFIREDEEMED AS NUMFIREDEEMED, r.AMOUNTOFFIREDEEMED AS AMOUNTOFFIREDEEMED
FROM REDEMPTIONHISTORY r
JOIN VENDOR v ON v.VENDORID = r.VENDORID
LEFT JOIN PEERGROUP pg ON pg.PEERGROUP = v.PEERGROUP
LEFT JOIN v_Vendor_Addresses ad ON r.VENDORID = ad.VendorID;

-- V_VENDOR_TRAINING_LISTITEMS (059 Mapping/VendorTrainingListItemMapping.vb; the vendors a training is scheduled
-- for, uspVendorSearch): each vendor with its physical address (Phys), store type, peer group, status code, county
-- and primary agency (VENDORLAASSOCIATION).
CREATE VIEW V_VENDOR_TRAINING_LISTITEMS AS
SELECT v.VENDORID AS VendorId, v.TRADENAME AS TradeName, ad.PHYSICALADDRESS1 AS PhysicalAddress1, ad.PHYSICALADDRESS2 AS PhysicalAddress2,
       v.STORETYPEID AS StoreType, v.PEERGROUP AS PeerGroup, v.CURRENTSTATUS AS Status,
       COALESCE(ad.COUNTYCD, v.HEALTHCOUNTYCD) AS County, ad.PHYSICALCITY AS City, ad.PHYSICALZIPCODE AS ZipCode,
       (SELECT MIN(la.AGENCYID) FROM VENDORLAASSOCIATION la WHERE la.VENDORID = v.VENDORID AND la.PRIMARYAGENCY = 'Y') AS AgencyId,
       ad.PHYSICALSTATECD AS StateCode
FROM VENDOR v
LEFT JOIN v_Vendor_Addresses ad ON v.VENDORID = ad.VendorID;

-- V_VENDOR_TRAINING_SCHEDULED_ITEMS: Mapping/TrainingScheduledListItemMapping.vb (Training Attended's search); each
-- training scheduled with its vendor's trade name, status and physical address.
CREATE VIEW V_VENDOR_TRAINING_SCHEDULED_ITEMS AS
SELECT t.TRAININGID AS TrainingId, t.VENDORID AS VendorId, t.TRAININGTYPE AS TrainingType, t.DATESCHEDULED AS DateScheduled,
       l.TRADENAME AS TradeName, l.CURRENTSTATUS AS Status, l.PHYSICALADDRESS AS PhysicalAddress1
FROM TRAININGSCHEDULED t
JOIN V_VENDORLIST l ON l.VENDORID = t.VENDORID;

-- V_VENDOR_VIOLATIONS_REPORTITEMS (a view in the product; a table here): Mapping/VendorViolationReportItemMapping.vb
CREATE TABLE V_VENDOR_VIOLATIONS_REPORTITEMS (
    VENDORID varchar(6) NULL,
    STAMPNUMBER varchar(7) NULL,
    TRADENAME varchar(50) NULL,
    CLASSIFICATION varchar(1) NULL,
    VIOLATIONTYPEID varchar(3) NULL,
    OCCURREDDATE datetime NULL,
    EVENTDESC varchar(135) NULL,
    FINEASSESSED decimal(18,2) NULL,
    SANCTIONPOINTS int NULL
);

-- V_VENDOR_WITHOUT_MONITORING_REPORTITEMS: Mapping/VendorWithoutMonitoringReportListItemMapping.vb (the Vendors without
-- Monitoring Visits report); each vendor's last monitoring visit (its latest VISITDATE) as V_VENDOR_MONITORING_REPORTITEMS
-- reads it, with the start date of the visit's event (the report's date range filters on it).
CREATE VIEW V_VENDOR_WITHOUT_MONITORING_REPORTITEMS AS
SELECT m.StaffName, m.VendorId, m.VendorName, m.VisitType, m.VisitDate AS LastVisitDate, m.VisitReason,
       m.ViolationDescription, m.SanctionPoints, m.MonitoringVisitId, e.STARTDATE AS StartDate
FROM V_VENDOR_MONITORING_REPORTITEMS m
JOIN EVENT e ON e.EVENTID = m.MonitoringVisitId
WHERE m.VisitDate = (SELECT MAX(l.VISITDATE) FROM MONITORINGVISIT l WHERE l.VENDORID = m.VendorId);

-- V_VIOLATION_SUMMARY: Mapping/ViolationSummaryListItemMapping.vb (the Violation Summary report); each violation of a
-- vendor with its primary agency (VENDORLAASSOCIATION PRIMARYAGENCY 'Y'), its type's description, its sanction points,
-- the date it occurred and the date its points apply up to.
CREATE VIEW V_VIOLATION_SUMMARY AS
SELECT vi.VENDORID AS VendorId, v.TRADENAME AS VendorName, la.AGENCYID AS AgencyId, a.NAME AS AgencyName,
       vi.SANCTIONPOINTS AS SanctionPoints, vt.DESCRIPTION AS ViolationDescription, vi.OCCURREDDATE AS OccurredDate,
       vi.APPLYUPTO AS ApplyUpTo
FROM VIOLATION vi
LEFT JOIN VENDOR v ON v.VENDORID = vi.VENDORID
LEFT JOIN VIOLATIONTYPE vt ON vt.CATEGORY = vi.CATEGORY AND vt.VIOLATIONTYPEID = vi.VIOLATIONTYPEID
LEFT JOIN VENDORLAASSOCIATION la ON la.VENDORID = vi.VENDORID AND la.PRIMARYAGENCY = 'Y'
LEFT JOIN AGENCY a ON a.AGENCYID = la.AGENCYID;

-- V_VOUCHER_BATCH_VIEW (059 Mapping/VoucherBatchViewItemMapping.vb; 040 frmVRLocateBatch): each voucher batch with its
-- vendor's name and its status (STATUSCD O, C, P) as Locate Batch names it: Open, Closed, Posted.
CREATE VIEW V_VOUCHER_BATCH_VIEW AS
SELECT b.VOUCHERBATCHID, b.VENDORID, v.TRADENAME,
       CASE b.STATUSCD WHEN 'O' THEN 'Open' WHEN 'C' THEN 'Closed' WHEN 'P' THEN 'Posted' END AS DESCRIPTION,
       b.DATEOPENED, b.DATEPOSTED, b.DATECLOSED
FROM VOUCHERBATCH b
LEFT JOIN VENDOR v ON v.VENDORID = b.VENDORID;

-- V_VOUCHER_BATCH_VOUCHERS: Mapping/VoucherBatchVoucherMapping.vb (059 VendorManager SearchForVoucherBatchVouchers:
-- 040 batch details' grid). Each voucher of a batch (VOUCHERRECONCILIATION) with the participant its food instrument
-- was issued to (FOODINSTRUMENT by serial number, its set's STATEWICID, the member's name) and its amounts.
CREATE VIEW V_VOUCHER_BATCH_VOUCHERS AS
SELECT r.VOUCHERRECONCILIATIONID, r.VOUCHERBATCHID, r.SERIALNO, s.STATEWICID,
       CASE WHEN m.STATEWICID IS NOT NULL THEN RTRIM(COALESCE(m.LASTNAME, '')) || ', ' || COALESCE(m.FIRSTNAME, '') END AS Participant,
       r.PRESENTMENTAMT, r.PAIDAMT
FROM VOUCHERRECONCILIATION r
LEFT JOIN FOODINSTRUMENT f ON f.SERIALNO = r.SERIALNO
LEFT JOIN FOODINSTRUMENTSET s ON s.FOODINSTRUMENTSETID = f.FOODINSTRUMENTSETID
LEFT JOIN MEMBER m ON m.STATEWICID = s.STATEWICID;

-- V_VOUCHER_DETAIL: Mapping/VoucherDetailItemMapping.vb (059 VendorManager SearchForVoucherDetail: 040 voucher
-- details' items, found by serial number for a batch). Each item of a food instrument (FOODINSTRUMENTITEM) for every
-- voucher batch, with its description, the quantity issued and its maximum amount at the peer group's maximum price
-- of the batch's vendor (PEERGROUPFOODITEM); the quantity and amount allowed are the voucher's own once it is in the
-- batch (VOUCHERRECONCILIATIONITEM), else the quantity issued and the maximum amount.
CREATE VIEW V_VOUCHER_DETAIL AS
SELECT b.VOUCHERBATCHID, f.SERIALNO, i.DISTRIBUTIONITEMID, CAST(i.ITEMQUANTITY AS int) AS ITEMQUANTITY, d.DESCRIPTION,
       CAST(ROUND(p.MAXPRICE * i.ITEMQUANTITY, 2) AS decimal(18,2)) AS MAXAMOUNT,
       COALESCE(ri.ITEMQUANTITYALLOWED, CAST(i.ITEMQUANTITY AS int)) AS ALLOWQUANTITY,
       CAST(COALESCE(ri.AMTALLOWED, ROUND(p.MAXPRICE * i.ITEMQUANTITY, 2)) AS decimal(18,2)) AS ALLOWAMOUNT
FROM FOODINSTRUMENT f
JOIN FOODINSTRUMENTITEM i ON i.FOODINSTRUMENTID = f.FOODINSTRUMENTID
JOIN VOUCHERBATCH b
LEFT JOIN FOODDISTRIBUTIONITEM d ON d.DISTRIBUTIONITEMID = i.DISTRIBUTIONITEMID
LEFT JOIN VENDOR v ON v.VENDORID = b.VENDORID
LEFT JOIN PEERGROUPFOODITEM p ON p.PEERGROUP = v.PEERGROUP AND p.DISTRIBUTIONITEMID = i.DISTRIBUTIONITEMID
LEFT JOIN VOUCHERRECONCILIATION r ON r.VOUCHERBATCHID = b.VOUCHERBATCHID AND r.SERIALNO = f.SERIALNO
LEFT JOIN VOUCHERRECONCILIATIONITEM ri ON ri.VOUCHERRECONCILIATIONID = r.VOUCHERRECONCILIATIONID AND ri.DISTRIBUTIONITEMID = i.DISTRIBUTIONITEMID;

-- V_VOUCHER_RECONCILIATION (a view in the product; a table here): Mapping/VoucherReconciliationViewItemMapping.vb
CREATE TABLE V_VOUCHER_RECONCILIATION (
    SERIALNO varchar(8) NULL,
    DISTRIBUTIONITEMID int NULL,
    ITEMQUANTITYALLOWED int NULL,
    AMTALLOWED int NULL
);

-- WHOLESALER: Mapping/WholesalerMapping.vb
CREATE TABLE WHOLESALER (
    WHOLESALERID int NOT NULL,
    NAME varchar(50) NULL,
    ADDRESS1 varchar(50) NULL,
    ADDRESS2 varchar(50) NULL,
    CITY varchar(30) NULL,
    STATECD varchar(2) NULL,
    ZIPCODE varchar(9) NULL,
    TELEPHONE varchar(10) NULL,
    CONTACTTITLE varchar(20) NULL,
    CONTACTSALUTATION varchar(5) NULL,
    CONTACTFIRSTNAME varchar(20) NULL,
    CONTACTLASTNAME varchar(25) NULL,
    LICENSENUMBER varchar(16) NULL,
    UPDATERECORD varchar(1) NULL,
    SystemDefined varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (WHOLESALERID)
);

-- WHOLESALERTYPE: the kinds of a wholesaler (VendorManager's wholesaler queries and SaveWholesaler)
CREATE TABLE WHOLESALERTYPE (
    WHOLESALERTYPEID int NOT NULL,
    WHOLESALERID int NOT NULL,
    WHOLESALERTYPE int NOT NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (WHOLESALERTYPEID)
);

-- V_EOD_SYSTEMDATETIME: the database's clock, which end-of-day processing (041 BatchProcessManager) stamps its changes with.
CREATE VIEW V_EOD_SYSTEMDATETIME AS SELECT GETDATE() AS SystemDTTM;

-- What the end-of-day purges (041 BatchProcessManager.DoPurgeRecords) delete: event logs over 14 days old, business
-- hours over 90 days old, appointments over 3 months old.
CREATE VIEW V_EOD_PURGE_OLDER_EVENTLOGS AS SELECT EVENTLOGID FROM EVENTLOG WHERE CREATEDTTM < DATEADD(day, -14, GETDATE());
CREATE VIEW V_EOD_PURGE_OLD_BUSINESSHOURS AS SELECT BUSINESSDATE FROM BUSINESSHOUR WHERE BUSINESSDATE < DATEADD(day, -90, GETDATE());
CREATE VIEW V_EOD_PURGE_APPOINTMENT AS SELECT APPOINTMENTID FROM APPOINTMENT WHERE APPOINTMENTDATE < DATEADD(month, -3, GETDATE());

-- OfflineClinicFlag: the local (MIMETO) server's flag of the clinics working offline; WicSessionManager (031
-- Startup.vb) and WIC.Utilities.SystemManager.IsAtleastOneClinicOffline count its rows with IsOffline = '1'.
CREATE TABLE OfflineClinicFlag (
    AgencyID varchar(3) NOT NULL,
    ServiceSiteID varchar(3) NOT NULL,
    IsOffline varchar(1) NULL,
    PRIMARY KEY (AgencyID, ServiceSiteID)
);

-- VENDORLOGO: the images and logos the state keeps for its letters (066 frmMaintainImagesAndLogos through 059
-- VendorManager.GetLogo / SaveLogo / DeleteLogo / CheckLogoParameters and their procedures): the compressed image and
-- its SHA-512 hash.
CREATE TABLE VENDORLOGO (
    LOGOID int NOT NULL PRIMARY KEY,
    DESCRIPTION varchar(100) NULL,
    CONTENTS varbinary(8000) NULL,
    SHA512HASH varbinary(64) NULL,
    ISACTIVE bit NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL
);

-- CheckLayout: the state's check print layouts; ParticipantList (030 Startup) asks FoodInstrumentsManager
-- .DoesStateUseCustomLayout whether a row has UseCheckLayout = 'Y' before it writes CheckDocumentCustom.xml.
CREATE TABLE CheckLayout (
    LayoutID int NOT NULL,
    Description varchar(50) NULL,
    ChecksPerPage int NULL,
    CheckHeight int NULL,
    CheckItemOffset int NULL,
    UseCheckLayout varchar(1) NULL,
    CreateUserID varchar(20) NULL,
    CreateDttm datetime NULL,
    ModifyUserId varchar(20) NULL,
    ModifyDttm datetime NULL,
    PRIMARY KEY (LayoutID)
);

-- CHECKLAYOUTFIELD, CHECKLAYOUTDETAIL, CHECKFONT: the fields a check prints, where and in which printer font each is
-- printed on a layout (uspGetCheckLayout, uspSaveCheckLayoutDetail: 066 frmCheckLayoutConfiguration, 030 Startup).
CREATE TABLE CHECKLAYOUTFIELD (
    FIELDID int NOT NULL PRIMARY KEY,
    DESCRIPTION varchar(50) NULL,
    CHECKPROPERTYNAME varchar(50) NULL
);
CREATE TABLE CHECKLAYOUTDETAIL (
    LAYOUTID int NOT NULL,
    FIELDID int NOT NULL,
    XPOSITION int NULL,
    YPOSITION int NULL,
    FONTID int NULL,
    RIGHTJUSTIFIED varchar(1) NULL,
    TESTCHARACTERS varchar(50) NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (LAYOUTID, FIELDID)
);
CREATE TABLE CHECKFONT (
    FONTID int NOT NULL PRIMARY KEY,
    FONTFAMILY varchar(50) NULL,
    FONTDISPLAYSIZE varchar(10) NULL,
    PRINTERFONTCODE varchar(100) NULL
);

-- VendorCertificationSteps: the authorization (certification) steps a vendor's application goes through, kept in
-- Authorization Steps (064 frmVendorCertificationSteps, 059 VendorManager.SaveVendorCertificationSteps, whose INSERT,
-- UPDATE and DELETE name these columns). A step is completed by an event (IsFollowup 'N') or a follow-up activity
-- (IsFollowup 'Y') of type EventTypeID; steps of the follow-up type CertificationStep (66) are completed by hand
-- (064 frmGenericVendorCertificationStep). Active is 'Y'/'N'. StepID is an identity in the product (the code
-- inserts without it and reads the new ids back); here SQLite's INTEGER PRIMARY KEY numbers it.
CREATE TABLE VendorCertificationSteps (
    StepID INTEGER PRIMARY KEY,
    Active varchar(1) NULL,
    EventTypeID int NULL,
    IsFollowup varchar(1) NULL,
    Priority int NULL,
    Description varchar(100) NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDtTm datetime NULL
);

-- CustomFollowupActivities: the step and date of a hand-completed certification step, one row per follow-up
-- activity of type CertificationStep (059 VendorManager.SaveCustomActivity writes it, GetCustomActivity reads it
-- joined to VendorCertificationSteps).
CREATE TABLE CustomFollowupActivities (
    FOLLOWUPACTIVITYID int NOT NULL,
    StepID int NULL,
    DateCompleted datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    PRIMARY KEY (FOLLOWUPACTIVITYID)
);

-- VendorCompletedCertificationSteps: which vendor completed which certification step, by which event or follow-up
-- activity (EventFollowupID with IsFollowup 'N'/'Y') and on what date. Written by the procedure
-- SaveCompletedVendorCertificationStep (059 VendorManager.SaveEvent/SaveFollowupActivity/SaveOccurence), removed by
-- DeleteCompletedCertificationStep, read by GetVendorCertificationSteps (the vendor folder's Authorization Steps
-- list) and uspGetVendorCertificationSteps (InUse).
CREATE TABLE VendorCompletedCertificationSteps (
    VendorID varchar(6) NOT NULL,
    StepID int NOT NULL,
    EventFollowupID int NOT NULL,
    IsFollowup varchar(1) NOT NULL,
    DateCompleted datetime NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    PRIMARY KEY (EventFollowupID, IsFollowup, StepID)
);

-- ======== ParticipantFolder (011) household alerts
-- V_ALERT: 055 Mapping/AlertListItemMapping.vb (ParticipantManager.GetHouseholdAlerts, GetParticipantWithAlerts;
-- the folder's alert pop-up and Manage Alerts, 011 frmHouseholdAlerts). In the product a view: the alerts (ALERT)
-- with the first, last and middle name of the member each is about (none for an alert of the household alone).
-- Alerts saved in ALERT show at once.
CREATE VIEW V_ALERT AS
SELECT a.ALERTID, a.HOUSEHOLDID, a.STATEWICID, a.PROTECTED, a.MESSAGETEXT, a.ACTIVEDATE, a.HOUSEHOLDDISPLAY,
       a.FMALERT, a.UPDATERECORD, m.FIRSTNAME AS MEMBERFIRSTNAME, m.LASTNAME AS MEMBERLASTNAME,
       m.MIDDLEINITIAL AS MEMBERMIDDLEINITIAL
FROM ALERT a
LEFT JOIN MEMBER m ON m.STATEWICID = a.STATEWICID;

-- ======== ParticipantList (030): search, on-site list and folder opening against the clinic's local database
-- MEMBER.ONSITECLNID: the "agency-clinic" location (e.g. '010-011') where the member was marked on site. 062
-- frmParticipantOnSite and 030 frmOnSiteGroup pass it to ParticipantManager.ToggleOnSite (uspToggleHouseholdOnsite
-- stores it), ParticipantSearch.ClearOnSiteList clears ONPREMISESDTTM by it, the list keeps the on-site rows of
-- its own clinic by it (participantlistitemmapping.vb, OnsiteListItemMapping.vb).
ALTER TABLE MEMBER ADD ONSITECLNID varchar(9) NULL;

-- V_PARTICIPANT_LIST (Mapping/participantlistitemmapping.vb; 055 ParticipantSearch: the clinic, agency, statewide
-- and on-site searches and SearchForDuplicates): one row per member with the household's address and authorized
-- representative; issuance frequency and gender as their REFERENCEDICTIONARY descriptions (ISSUEFREQ, GENDER),
-- the WIC status as its WICSTATUS description. The certification's dates are the member's (CERTSTARTDATE,
-- CERTIFICATIONDUEDATE; the prescreen puts the member's due date in the list item's CertEndDate); CERTTERMREASON,
-- MidCertDueDate, MidCertCompleteDate and DuplicateOf as the definition further below gives them. Replaces the
-- placeholder table of that name above.
-- V_PARTICIPANT_WITH_APPTS (Mapping/participantlistitemwithapptsmapping.vb; ParticipantSearch.SearchDailyAppointments,
-- which filters APPOINTMENTDATE to one day): the participant list's columns with each appointment of the member
-- (APPOINTMENT by STATEWICID, or a household appointment without a member), its type (APPOINTMENTTYPE.DESCRIPTION),
-- resource (APPOINTMENTRESOURCE.NAME), time and kept flag. PANNUMBER is empty (no EBT card table here).
-- Replaces the placeholder table of that name above.
-- V_ONSITE_ALLMEMBERS (Mapping/OnsiteListItemMapping.vb; ParticipantSearch.GetOnsiteList with showAllMembers,
-- filtered by ONSITECLNID 'agency-clinic' and AGENCYID): every member marked on site (ONPREMISESDTTM set), with
-- "LASTNAME, FIRSTNAME MI" as MEMBERNAME, the household's migrant flag and whether a bloodwork result was delayed.
CREATE VIEW V_ONSITE_ALLMEMBERS AS
SELECT m.STATEWICID, m.HOUSEHOLDID,
       COALESCE(m.LASTNAME, '') + ', ' + COALESCE(m.FIRSTNAME, '') + ' ' + COALESCE(m.MIDDLEINITIAL, '') AS MEMBERNAME,
       m.DATEOFBIRTH, m.SERVICESITEID AS CLINICID, m.AGENCYID, m.VALIDCERTIFICATION, m.WICSTATUS, h.MIGRANT,
       CASE WHEN EXISTS (SELECT 1 FROM BLOODWORK b WHERE b.STATEWICID = m.STATEWICID AND b.DELAYEDBLOODWORK = 'Y') THEN 'Y' ELSE 'N' END AS DELAYEDBLOODWORK,
       m.LASTCHECKLDTU, m.CERTIFICATIONDUEDATE, m.CERTSTARTDATE, m.ONPREMISESDTTM AS OnPremisesDtTm, m.ONSITECLNID
FROM MEMBER m
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
WHERE m.ONPREMISESDTTM IS NOT NULL;

-- V_ONSITE_OLDESTMEMBERS (the same mapping; GetOnsiteList without showAllMembers): one row per household on site
-- at a location: its oldest member there (earliest DATEOFBIRTH, then lowest STATEWICID).
CREATE VIEW V_ONSITE_OLDESTMEMBERS AS
SELECT o.* FROM V_ONSITE_ALLMEMBERS o
WHERE NOT EXISTS (SELECT 1 FROM V_ONSITE_ALLMEMBERS x
                  WHERE x.HOUSEHOLDID = o.HOUSEHOLDID AND x.ONSITECLNID = o.ONSITECLNID
                    AND (x.DATEOFBIRTH < o.DATEOFBIRTH OR (x.DATEOFBIRTH = o.DATEOFBIRTH AND x.STATEWICID < o.STATEWICID)));

-- MIDCERTIFICATION: the mid-certification assessments (MCA) of certifications, one row per assessment; read and
-- written only through procedures (055 ParticipantManager: uspGetMidCertAssessment reads it into a
-- MidCertificationAssessment when the folder loads a participant, uspCreateMidCertificationRecord and
-- uspUpdateMidCertificationAssessment write it; ids from GetNextValue key code 'MidCertification'). Its guided
-- script steps are CertHistory rows with this MidCertificationID.
CREATE TABLE MIDCERTIFICATION (
    MidCertificationID int NOT NULL,
    CertificationID int NULL,
    DueDate datetime NULL,
    StartUserID varchar(20) NULL,
    StartDate datetime NULL,
    CompletedUserID varchar(20) NULL,
    CompletedDate datetime NULL,
    CreateUserID varchar(20) NULL,
    CreateDTTM datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDTTM datetime NULL,
    PRIMARY KEY (MidCertificationID)
);

-- EBTMARVARIABLE: the settings of the UPC maximum allowed reimbursement (MAR) calculation, a row each time they are
-- saved, the lowest id the defaults and the highest the one in force (059 EBTMARVariables.LoadMARVariables/SaveMARVariables,
-- 040 frmMARManagement).
CREATE TABLE EBTMARVARIABLE (
    EBTMARVARIABLEID int NOT NULL,
    DAYSBETWEENRECALCULATIONS int NULL,
    DAYSINPASTTOEVALUATE int NULL,
    MINCLAIMSBEFOREACCEPT int NULL,
    MAXPERCENTTOLERANCE float NULL,
    STDDEVABOVEMEAN float NULL,
    LASTMARCALCULATION datetime NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (EBTMARVARIABLEID)
);

-- EBTMAR: the UPC MARs of each peer group, by the date each takes effect (059 EBTMAR.CalculateMARs/SaveNewMARs writes
-- them, a change above the tolerance dated 1/1/2099 until EBTMARApproval approves or denies it; 040 frmMAROverride).
CREATE TABLE EBTMAR (
    PEERGROUP int NOT NULL,
    UPCCD varchar(20) NOT NULL,
    CAT varchar(2) NULL,
    SUBCAT varchar(3) NULL,
    ACTIVEDATE datetime NOT NULL,
    MARUPC decimal(18,2) NULL,
    MARCATSUBCAT decimal(18,2) NULL,
    CALCULATEDATE datetime NULL,
    MARCALCMETHOD varchar(255) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (PEERGROUP, UPCCD, ACTIVEDATE)
);

-- EBTFOODCATSUBCATEGORY: the EBT food categories and subcategories (050 EbtCategories.LoadCatSubcats/SaveCatSubcats,
-- NationalUPCFile.SaveCatSubcatData, 059 EbtManager); codes are the key, the descriptions and unit are the
-- processor's, Active 'N' takes a pair out of use (NULL reads as 'Y').
CREATE TABLE EBTFOODCATSUBCATEGORY (
    FOODCATEGORYCD varchar(2) NOT NULL,
    FOODSUBCATEGORYCD varchar(3) NOT NULL,
    FOODCATDESCRIPTION varchar(50) NULL,
    FOODSUBCATDESCRIPTION varchar(50) NULL,
    UNITOFMEASURECD varchar(6) NULL,
    SUBCATSHORTDESCRIPTION varchar(42) NULL,
    COMMENT varchar(50) NULL,
    Active varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FOODCATEGORYCD, FOODSUBCATEGORYCD)
);

-- EBTUPCAPLTYPE: the approved product list types of each authorized UPC (050 NationalUPCFile, FoodInstrumentsManager
-- UPC saves, FoodInstrumentsManager.Agent); EBTUPCAPLTYPEHISTORY and EBTAUTHORIZEDUPCHISTORY: the copies
-- NationalUPCFile.BackupExisting... saves before a national UPC load (SAVEDDTTM one per backup), which
-- CleanUp...History trims to the last three and Restore...Data copies back.
CREATE TABLE EBTUPCAPLTYPE (
    UPCCD varchar(20) NOT NULL,
    STATECD varchar(2) NOT NULL,
    APLTYPE varchar(10) NOT NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (UPCCD, STATECD, APLTYPE)
);
CREATE TABLE EBTUPCAPLTYPEHISTORY (
    UPCCD varchar(20) NOT NULL,
    STATECD varchar(2) NOT NULL,
    APLTYPE varchar(10) NOT NULL,
    SAVEDDTTM datetime NOT NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (UPCCD, STATECD, APLTYPE, SAVEDDTTM)
);
CREATE TABLE EBTAUTHORIZEDUPCHISTORY (
    UPCCD varchar(20) NOT NULL,
    SAVEDDTTM datetime NOT NULL,
    STATECD varchar(2) NOT NULL,
    UPCDESCRIPTION varchar(40) NULL,
    UNITOFMEASURECD varchar(6) NULL,
    UPCPACKAGESIZEUNITS decimal(18,2) NULL,
    QUANTITY decimal(18,2) NULL,
    ALLOWABLE varchar(1) NULL,
    STARTDATE datetime NULL,
    ENDDATE datetime NULL,
    PLUIND varchar(1) NULL,
    DISTRIBUTIONITEMID int NULL,
    FOODCATEGORYCD varchar(2) NULL,
    FOODSUBCATEGORYCD varchar(3) NULL,
    BENEFITUNIT varchar(255) NULL,
    ITEMPRICE decimal(18,2) NULL,
    PRICETYPE varchar(255) NULL,
    CARDACCEPTORIDENTIFICATIONCODE varchar(255) NULL,
    PURCHASEINDICATOR int NULL,
    UPCPLUDATALENGTH varchar(255) NULL,
    REBATEITEM varchar(255) NULL,
    SHORTPRODUCTDESCRIPTION varchar(255) NULL,
    PRODUCTSTATUS varchar(255) NULL,
    PRESCRIPTIONREQUIRED varchar(1) NULL,
    MANUALAUTHORIZATIONFLAG varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (UPCCD, STATECD, SAVEDDTTM)
);

-- EBTPENDING_*: EBT issuances the processor has not yet accepted (050 EBTIssuance.LogAsEBTPending/ClearAsEBTPending/
-- IsHouseholdPending..., the CreateInsert(IsTempEBTSave) of FoodInstrumentSet, FoodInstrument, FoodInstrumentItem,
-- FoodInstruments (item details) and ComplianceBuyFI; 055 EBTBenefitMessage.LogAsEBTPending and
-- ParticipantManager.GetPendingEBTHouseHolds/ResolveEBTPending, which moves an accepted set into the food
-- instrument tables). EBTPENDING_HOUSEHOLDS: one row per household and set left pending, ERRORCODE the
-- EBTBenefitMessageMode of the pending action (a pending void is 7 with set 0), so it has no key.
CREATE TABLE EBTPENDING_HOUSEHOLDS (
    HOUSEHOLDID varchar(8) NULL,
    STATEWICID varchar(9) NULL,
    FOODINSTRUMENTSETID int NULL,
    EBTISSUANCENBR int NULL,
    ERRORCODE varchar(10) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL
);
CREATE TABLE EBTPENDING_FOODINSTRUMENTSET (
    FOODINSTRUMENTSETID int NOT NULL,
    STATEWICID varchar(9) NULL,
    AGENCYID varchar(3) NULL,
    SERVICESITEID varchar(3) NULL,
    WICSTATUS varchar(2) NULL,
    ISSUEDDATE datetime NULL,
    PARTICIPATIONDATE varchar(255) NULL,
    FIRSTUSEDATE datetime NULL,
    LASTUSEDATE datetime NULL,
    PACKAGESIZE varchar(1) NULL,
    OVERRIDEREASON varchar(1) NULL,
    COMPLIANCEBUY varchar(1) NULL,
    MAILED varchar(1) NULL,
    PRIORITY varchar(1) NULL,
    SUBPRIORITY varchar(1) NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    AMOUNTBREASTFED varchar(1) NULL,
    PRINTEDFDTU datetime NULL,
    CycleAdjust varchar(1) NULL,
    Added varchar(1) NULL,
    Replacement varchar(1) NULL,
    PRIMARY KEY (FOODINSTRUMENTSETID)
);
CREATE TABLE EBTPENDING_FOODINSTRUMENT (
    FOODINSTRUMENTID int NOT NULL,
    FOODINSTRUMENTSETID int NULL,
    PROGRAMCODE varchar(1) NULL,
    DELIVERYSYSTEMTYPE varchar(1) NULL,
    SERIALNO varchar(8) NULL,
    ISSUEDCODE varchar(1) NULL,
    REBATE varchar(1) NULL,
    PHARMACYALLOWED varchar(1) NULL,
    VOIDEDDATE datetime NULL,
    VOIDREASON varchar(1) NULL,
    REPORTEDSTOLENDATE datetime NULL,
    REPORTEDLOSTDATE datetime NULL,
    EXPIRATIONDATE datetime NULL,
    STAFFIDVOIDSTOLEN varchar(10) NULL,
    FOODINSTRUMENTTYPE varchar(5) NULL,
    OBLIGATIONAMT decimal(18,2) NULL,
    PRESENTMENTAMT decimal(18,2) NULL,
    PAIDAMT decimal(18,2) NULL,
    PAIDDATE datetime NULL,
    REJECTED varchar(1) NULL,
    RECONCILED varchar(1) NULL,
    STAMPNUMBER varchar(7) NULL,
    VENDORID varchar(6) NULL,
    PEERGROUP int NULL,
    FOODINSTRUMENTESIGNID int NULL,
    UPDATERECORD varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRINTEDAMOUNT decimal(18,2) NULL,
    ShipTo varchar(1) NULL,
    ShipToAddress varchar(50) NULL,
    ShipToCity varchar(30) NULL,
    ShipToStateCD varchar(2) NULL,
    ShipToZIPCode varchar(9) NULL,
    Reprint varchar(1) NULL,
    PRIMARY KEY (FOODINSTRUMENTID)
);
CREATE TABLE EBTPENDING_FOODINSTRUMENTITEM (
    FOODINSTRUMENTID int NOT NULL,
    DISTRIBUTIONITEMID int NOT NULL,
    ITEMQUANTITY decimal(18,2) NULL,
    FOODITEMID int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FOODINSTRUMENTID, DISTRIBUTIONITEMID)
);
CREATE TABLE EBTPENDING_FOODINSTRUMENTITEMDETAIL (
    DETAILITEMID int NOT NULL,
    FOODINSTRUMENTID int NULL,
    FOODCATEGORYCD varchar(2) NULL,
    FOODSUBCATEGORYCD varchar(3) NULL,
    DISTRIBUTIONITEMID int NULL,
    ITEMQUANTITY decimal(18,2) NULL,
    TRANSACTIONTYPEID varchar(10) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    HOUSEHOLDCHANGEEBTID int NULL,
    FOODINSTRUMENTSETID int NULL,
    EBTISSUANCENBR int NULL,
    HOUSEHOLDID varchar(8) NULL,
    PRIMARY KEY (DETAILITEMID)
);
CREATE TABLE EBTPENDING_COMPLIANCEBUYFI (
    COMPLIANCEBUYFIID int NOT NULL,
    COMPLIANCEBUYID int NULL,
    FoodInstrumentId int NULL,
    VENDORID varchar(6) NULL,
    PROGRAMCODE varchar(1) NULL,
    DeliverySystemType varchar(8) NULL,
    SerialNo varchar(20) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (COMPLIANCEBUYFIID)
);

-- DuplicateParticipantConfiguration: the state's tests for potential duplicate participants (055
-- ParticipantManager.GetDuplicatePartCriteria, read into dsDuplicateParticipantConfiguration by column name and
-- used by DuplicatePartList): FieldCriteriaID is the column ordinal of the test's field in
-- uspGetDuplicateParticipantData, DataType 'String'/'Date'/'Numeric', TypeOfCompare 'Exact'/'Soundex'/
-- 'Double Metaphone', IncludeInDisplay and IncludeInCompare 'Y'/'N'. No rows: no tests, no duplicate search.
CREATE TABLE DuplicateParticipantConfiguration (
    FieldCriteriaID int NOT NULL,
    DisplayName varchar(50) NULL,
    TableName varchar(50) NULL,
    ColumnName varchar(50) NULL,
    DataType varchar(20) NULL,
    IncludeInDisplay varchar(1) NULL,
    SortOrder int NULL,
    IncludeInCompare varchar(1) NULL,
    CharacterMatchLimit int NULL,
    DateMatchVariance int NULL,
    RemoveSpacesAndSpecial varchar(1) NULL,
    TypeOfCompare varchar(20) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (FieldCriteriaID)
);

-- GRANTEE: the grantees that agencies are grouped under (022 SystemManager.GetGrantee/SaveGrantee, GRANTEECLINIC);
-- SaveGrantee inserts a name only, so GRANTEEID is an IDENTITY column.
CREATE TABLE GRANTEE (
    GRANTEEID int IDENTITY(1,1) NOT NULL,
    NAME varchar(50) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (GRANTEEID)
);

-- EBTTRANSACTIONLOG: the log of the online messages sent to the EBT processor, one row a message, numbered max + 1, with
-- its outcome (052 QUALATIATransaction AddTransaction / UpdateTransaction).
CREATE TABLE EBTTRANSACTIONLOG (
    UNIQUEMESSAGEID varchar(20) NOT NULL,
    TRANSACTIONBEGINDATE datetime NULL,
    USERID varchar(20) NULL,
    HOUSEHOLDID varchar(15) NULL,
    TRANSACTIONTYPEID int NULL,
    TRANSACTIONENDDATE datetime NULL,
    TRANSACTIONDURATION int NULL,
    OUTCOMETYPEID int NULL,
    PRIMARY KEY (UNIQUEMESSAGEID)
);

-- EBTCOMMUNICATION: a benefit message being sent to the EBT processor, one row a message, from before it is sent until
-- the processor answers (052 QUALATIATransaction.SendOnlineBenefitTransaction; its benefit items upper-cased, tags
-- stripped, the first 299 characters).
CREATE TABLE EBTCOMMUNICATION (
    UNIQUEMESSAGEID varchar(20) NOT NULL,
    UNIQUEBENEFITISSUANCEID varchar(20) NULL,
    COMMUNICATIONDATE datetime NULL,
    HOUSEHOLDID varchar(15) NULL,
    STARTINGDATE datetime NULL,
    EXPIRATIONDATE datetime NULL,
    BENEFITITEMS varchar(300) NULL,
    WICCLINICID varchar(10) NULL,
    PRIMARY KEY (UNIQUEMESSAGEID)
);

-- EBTBATCHTRANSACTIONLOG: the log of the EBT batch files sent to the processor, one row per file (052
-- QUALATIABatchFileSequenceNumber: a batch file type's next sequence number is its highest UNIQUEMESSAGEID plus 1;
-- 052 QUALATIATransaction.SendBatchFile logs each file sent, with the household it names, none for a batch file).
CREATE TABLE EBTBATCHTRANSACTIONLOG (
    UNIQUEMESSAGEID varchar(20) NOT NULL,
    TRANSACTIONBEGINDATE datetime NULL,
    USERID varchar(20) NULL,
    HOUSEHOLDID varchar(15) NULL,
    BATCHTRANSACTIONTYPE varchar(20) NOT NULL,
    TRANSACTIONENDDATE datetime NULL,
    OUTCOMETYPEID int NULL,
    PRIMARY KEY (BATCHTRANSACTIONTYPE, UNIQUEMESSAGEID)
);

-- EBTCONNECTIONINFO: the EBT processor's settings by NAME (052 QUALATIAConnectionInfo.LoadConnectionInfo; the batch
-- files' CatSubcatLastTransmitDate and APLLastTransmitDate, which GetQUALATIACatSubcatExportList and
-- GetJPMAPLExportList read; JPMWICActivityImport's SEBT_ProfileNum).
CREATE TABLE EBTCONNECTIONINFO (
    NAME varchar(50) NOT NULL,
    VALUE varchar(255) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (NAME)
);

-- EBTPROXYDATA: the birth dates of a household's representatives as EBT cardholders, by the member they represent and
-- their sequence (055 EBTProxy; the web services' GetProxyData lists a household's).
CREATE TABLE EBTPROXYDATA (
    STATEWICID varchar(8) NOT NULL,
    PROXYID varchar(2) NOT NULL,
    DOB datetime NULL,
    PHONE varchar(10) NULL,
    HOUSEHOLDID varchar(8) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDATE datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDATE datetime NULL,
    PRIMARY KEY (STATEWICID, PROXYID)
);

-- EBTWICACTIVITY: the EBT processor's WIC activity records, loaded from its activity file (052 JPMWICActivityImport,
-- which numbers them max + 1); uspGetEBTReconciliationData reads the ones carrying an issuance number.
CREATE TABLE EBTWICACTIVITY (
    EbtWicActivityID int NOT NULL,
    HouseholdID varchar(15) NULL,
    ClinicID varchar(11) NULL,
    TransactionCd varchar(8) NULL,
    ActivityDateTime datetime NULL,
    ResponseCd varchar(8) NULL,
    CreditDebitIndicator varchar(2) NULL,
    ClaimAmount decimal(18,2) NULL,
    PaidAmount decimal(18,2) NULL,
    PaidDate varchar(8) NULL,
    VendorID varchar(7) NULL,
    PeerGroupID int NULL,
    POSID varchar(15) NULL,
    CardEntry varchar(1) NULL,
    AuthorizationCd varchar(8) NULL,
    UniqueIssuanceNr varchar(20) NULL,
    Category varchar(2) NULL,
    SubCategory varchar(3) NULL,
    Quantity decimal(18,2) NULL,
    OriginalIssuanceNr varchar(20) NULL,
    PAN varchar(19) NULL,
    CreateuserID varchar(20) NULL,
    CreateDate datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDate datetime NULL,
    ActivityFileName varchar(255) NULL,
    PRIMARY KEY (EbtWicActivityID)
);

-- ExceptionLog and EBTISSUANCECROSSREF again, their keys now IDENTITY columns as on SQL Server: the exception
-- logger (046 ExceptionLogMapping, ExceptionLogID DB_AutoIncrement) inserts without the key and reads it back
-- with @@Identity, and 050 EBTIssuance.GetNewIssuanceID inserts a cross-reference row to be given its
-- EBTISSUANCENBR. (The stand-in makes such a column the table's rowid.)
CREATE TABLE ExceptionLog (
    ExceptionLogID int IDENTITY(1,1) NOT NULL,
    MachineName varchar(50) NULL,
    UserName varchar(50) NULL,
    Message varchar(1000) NULL,
    FormatedException varchar(5000) NULL,
    AdditionalText varchar(255) NULL,
    DataText varchar(255) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (ExceptionLogID)
);
CREATE TABLE EBTISSUANCECROSSREF (
    EBTISSUANCENBR int IDENTITY(100,1) NOT NULL,
    FOODINSTRUMENTSETID int NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (EBTISSUANCENBR)
);

-- V_EBTFoodInstruments: Mapping/EBTFoodSetMapping.vb (FoodInstrumentsManager.GetEBTFoodSets by WIC ID, 062's Food
-- Adjustment Wizard). In the product a view: each item of each benefit of the EBT sets (a set with an issuance number in
-- EBTISSUANCECROSSREF), its distribution item's EBT category and subcategory, its food item's purchase size (the first
-- ITEMPURCHASESIZE row of the food item and distribution item), the member's prescription in force at the set's first
-- use date, and SumQty the set's whole quantity of the distribution item.
CREATE VIEW V_EBTFoodInstruments AS
SELECT x.EBTISSUANCENBR AS EBTISSUANCENBR, s.FOODINSTRUMENTSETID AS FOODINSTRUMENTSETID, fi.FOODINSTRUMENTID AS FOODINSTRUMENTID,
       s.STATEWICID AS STATEWICID, i.ITEMQUANTITY AS ITEMQUANTITY, i.FOODITEMID AS FOODITEMID, p.QUANTITY AS ConversionQty,
       p.LINKAGETYPE AS LINKAGETYPE, fi.DELIVERYSYSTEMTYPE AS DELIVERYSYSTEMTYPE,
       p.LINKEDDISTRIBUTIONITEMID AS LINKEDDISTRIBUTIONITEMID, p.CONVERSIONFACTOR AS CONVERSIONFACTOR,
       f.BASEFOODCATEGORYID AS BASEFOODCATEGORYID, d.DESCRIPTION AS DESCRIPTION,
       f.CONTAINERFORMULATIONUNITS AS CONTAINERFORMULATIONUNITS, f.FORMULAYIELD AS FORMULAYIELD,
       d.FOODCATEGORYCD AS FOODCATEGORYCD, d.FOODSUBCATEGORYCD AS FOODSUBCATEGORYCD,
       d.EBTCATSUBCATUNITCONVERSION AS EBTCATSUBCATUNITCONVERSION, s.FIRSTUSEDATE AS FIRSTUSEDATE,
       s.LASTUSEDATE AS LASTUSEDATE, rx.PRESCRIPTIONDATE AS PrescriptionDate, rx.WICSTATUS AS RxWICStatus,
       c.FOODSUBCATDESCRIPTION AS FOODSUBCATDESCRIPTION, i.DISTRIBUTIONITEMID AS DISTRIBUTIONITEMID,
       fi.SERIALNO AS SERIALNO,
       CAST((SELECT SUM(i2.ITEMQUANTITY) FROM FOODINSTRUMENTITEM i2 JOIN FOODINSTRUMENT fi2 ON fi2.FOODINSTRUMENTID = i2.FOODINSTRUMENTID
        WHERE fi2.FOODINSTRUMENTSETID = s.FOODINSTRUMENTSETID AND i2.DISTRIBUTIONITEMID = i.DISTRIBUTIONITEMID) AS decimal(18,2)) AS SumQty,
       fi.VOIDEDDATE AS VOIDEDDATE
FROM FOODINSTRUMENTSET s
JOIN EBTISSUANCECROSSREF x ON x.FOODINSTRUMENTSETID = s.FOODINSTRUMENTSETID
JOIN FOODINSTRUMENT fi ON fi.FOODINSTRUMENTSETID = s.FOODINSTRUMENTSETID
JOIN FOODINSTRUMENTITEM i ON i.FOODINSTRUMENTID = fi.FOODINSTRUMENTID
LEFT JOIN FOODDISTRIBUTIONITEM d ON d.DISTRIBUTIONITEMID = i.DISTRIBUTIONITEMID
LEFT JOIN FOODITEM f ON f.FOODITEMID = i.FOODITEMID
LEFT JOIN EBTFOODCATSUBCATEGORY c ON c.FOODCATEGORYCD = d.FOODCATEGORYCD AND c.FOODSUBCATEGORYCD = d.FOODSUBCATEGORYCD
LEFT JOIN ITEMPURCHASESIZE p ON p.ITEMPURCHASESIZEID = (SELECT MIN(p2.ITEMPURCHASESIZEID) FROM ITEMPURCHASESIZE p2
       WHERE p2.FOODITEMID = i.FOODITEMID AND p2.DISTRIBUTIONITEMID = i.DISTRIBUTIONITEMID)
LEFT JOIN FOODPRESCRIPTION rx ON rx.STATEWICID = s.STATEWICID AND rx.PRESCRIPTIONDATE = (SELECT MAX(r2.PRESCRIPTIONDATE)
       FROM FOODPRESCRIPTION r2 WHERE r2.STATEWICID = s.STATEWICID AND r2.PRESCRIPTIONDATE <= s.FIRSTUSEDATE);

-- V_PARTICIPANT_LIST and V_PARTICIPANT_WITH_APPTS again (they supersede the two definitions in the
-- "ParticipantList (030)" block above, which took the certification's dates from MEMBER): the member's current
-- certification is CERTCONTACT (055 Mapping/CertificationMapping.vb) by MEMBER.CERTIFICATIONID, which gives
-- CERTTERMREASON, CERTEFFECTIVEDATE and CERTENDDATE; CERTSTARTDATE and CERTIFICATIONDUEDATE stay the member's.
-- MidCertDueDate and MidCertCompleteDate are the DueDate and CompletedDate of that certification's newest
-- mid-certification assessment (MIDCERTIFICATION, chosen as uspGetMidCertAssessment chooses it); DuplicateOf is the
-- StateWICID1 of a pair resolved as duplicates (DuplicateParticipants IsDuplicate 'Y') whose StateWICID2 is the member.
CREATE VIEW V_PARTICIPANT_LIST AS
SELECT m.STATEWICID, m.HOUSEHOLDID, m.LASTNAME, m.FIRSTNAME, m.MIDDLEINITIAL, m.DATEOFBIRTH, m.SSN,
       m.TERMINATEDDATE, m.CERTSTARTDATE, m.CERTIFICATIONDUEDATE, m.TERMINATED, m.LASTCHECKLDTU,
       COALESCE(fq.DESCRIPTION, m.ISSUANCEFREQUENCY) AS ISSUANCEFREQUENCY, m.ONPREMISESDTTM, m.AGENCYID,
       m.SERVICESITEID, m.CERTIFICATIONID, c.CERTTERMREASON, c.CERTEFFECTIVEDATE, c.CERTENDDATE,
       COALESCE(ws.Description, m.WICSTATUS) AS WICSTATUS, COALESCE(g.DESCRIPTION, m.GENDER) AS GENDER,
       m.RACEETHNICITY, m.MOTHERFIRSTNAME, m.MOTHERMIDDLEINITIAL, m.MOTHERLASTNAME,
       COALESCE(h.AUTHREPLASTNAME, '') AS AUTHREPLASTNAME, COALESCE(h.AUTHREPFIRSTNAME, '') AS AUTHREPFIRSTNAME,
       COALESCE(h.AUTHREPMIDDLEINITIAL, '') AS AUTHREPMIDDLEINITIAL, h.ADDRESS, COALESCE(m.EXTERNALID, '') AS EXTERNALID,
       mc.DueDate AS MidCertDueDate, mc.CompletedDate AS MidCertCompleteDate, m.ONSITECLNID,
       CAST((SELECT MIN(d.StateWICID1) FROM DuplicateParticipants d WHERE d.StateWICID2 = m.STATEWICID AND d.IsDuplicate = 'Y') AS varchar(8)) AS DuplicateOf
FROM MEMBER m
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
LEFT JOIN CERTCONTACT c ON c.CERTIFICATIONID = m.CERTIFICATIONID
LEFT JOIN MIDCERTIFICATION mc ON mc.MidCertificationID = (SELECT x.MidCertificationID FROM MIDCERTIFICATION x
       WHERE x.CertificationID = m.CERTIFICATIONID ORDER BY x.DueDate DESC, x.MidCertificationID DESC LIMIT 1)
LEFT JOIN REFERENCEDICTIONARY fq ON fq.CATEGORY = 'ISSUEFREQ' AND fq.EXTERNALID = m.ISSUANCEFREQUENCY
LEFT JOIN REFERENCEDICTIONARY g ON g.CATEGORY = 'GENDER' AND g.EXTERNALID = m.GENDER
LEFT JOIN WICSTATUS ws ON ws.WICSTATUS = m.WICSTATUS;

CREATE VIEW V_PARTICIPANT_WITH_APPTS AS
SELECT p.STATEWICID, p.HOUSEHOLDID, p.LASTNAME, p.FIRSTNAME, p.MIDDLEINITIAL, p.DATEOFBIRTH, p.TERMINATEDDATE,
       p.CERTSTARTDATE, p.CERTIFICATIONDUEDATE, p.TERMINATED, p.LASTCHECKLDTU, p.ISSUANCEFREQUENCY, p.ONPREMISESDTTM,
       p.AGENCYID, p.SERVICESITEID, p.CERTIFICATIONID, p.CERTTERMREASON, p.CERTEFFECTIVEDATE, p.CERTENDDATE,
       p.WICSTATUS, p.GENDER, a.APPOINTMENTID, a.APPOINTMENTDATE, t.DESCRIPTION AS APPOINTMENTTYPE,
       r.NAME AS RESOURCENAME, p.SSN, a.APPOINTMENTTIME, CAST(NULL AS varchar(20)) AS PANNUMBER,
       a.APPOINTMENTKEPT AS AppointmentKept, p.AUTHREPLASTNAME, p.AUTHREPFIRSTNAME, p.AUTHREPMIDDLEINITIAL, p.DuplicateOf
FROM V_PARTICIPANT_LIST p
INNER JOIN APPOINTMENT a ON a.STATEWICID = p.STATEWICID OR (a.STATEWICID IS NULL AND a.HOUSEHOLDID = p.HOUSEHOLDID)
LEFT JOIN APPOINTMENTTYPE t ON t.APPOINTMENTTYPEID = a.APPOINTMENTTYPEID
LEFT JOIN APPOINTMENTRESOURCE r ON r.APPOINTMENTRESOURCEID = a.APPOINTMENTRESOURCEID;

-- HouseholdLock: the benefit issuance locks of households (055 ParticipantManager.CheckForHouseholdLock /
-- CreateHouseholdLock / UnlockHousehold, the folder's Issue Benefits (011 frmParticipantFolder IssueChecks) and
-- the certification (045 frmCertifyApplicant); batch issuance locks and unlocks by BatchIssueID). The table the code's
-- SQL writes and reads (HouseholdLockItemMapping, used by no code, spells the unlock column Unlockedttm): the id is given by the database on insert (an identity in the
-- product), UnlockedDttm NULL marks a lock still held, and the batch it was taken for.
CREATE TABLE HouseholdLock (
    HouseholdLockId INTEGER PRIMARY KEY,
    HouseholdId varchar(8) NULL,
    StateWicId varchar(8) NULL,
    LockedBy varchar(20) NULL,
    MachineId varchar(100) NULL,
    LockedDttm datetime NULL,
    UnlockedDttm datetime NULL,
    BenefitsIssuedDttm datetime NULL,
    CreateUserId varchar(20) NULL,
    CreateDttm datetime NULL,
    ModifyUserId varchar(20) NULL,
    ModifyDttm datetime NULL,
    BatchIssueID int NULL
);

-- V_STAFFMEMBER: 022 Mapping/StaffMemberMapping.vb (SystemManager.GetClinicStaffMembers; the participant folder's
-- demographics tab lists a clinic's staff to pick the member's staff member, 062 ctlDemographics). In the product a
-- view: each user (USERPROFILE) who holds a role at a clinic's location (USERLOCATIONROLE, LOCATION), with the
-- clinic and the user's first and last name.
CREATE VIEW V_STAFFMEMBER AS
SELECT DISTINCT u.USERID AS USERID, l.AgencyID AS AGENCYID, l.ServiceSiteID AS SERVICESITEID,
       RTRIM(IFNULL(u.FIRSTNAME, '')) || ' ' || RTRIM(IFNULL(u.LASTNAME, '')) AS NAME
FROM USERLOCATIONROLE r
JOIN LOCATION l ON l.LocationID = r.LOCATIONID
JOIN USERPROFILE u ON u.USERID = r.USERID;

-- V_ENROLLED_VS_CASELOAD_ASSIGNED: 044 Mapping/ActualEnrollmentVsCaseloadAssignedListItemMapping.vb
-- (CaseLoadManager.GetEnrolledVsCaseloadAssignedItems by PARTICIPATIONCYM yyyyMM; 062 frmStateOfficeReportList's Actual
-- Enrollment versus Caseload Assigned report). In the product a view: for each month (the last ten years to this one),
-- the members enrolled, unduplicated (a certification in effect that month: CERTCONTACT effective before its end, ending
-- and not terminated before its start), by their clinic, WIC category and household's county and legal municipality;
-- and each clinic's caseload assigned by WIC category (STATUSASSIGNEDCASELOADSS, as Edit Assigned Caseload saves it) on
-- a row of its own with the clinic's county; names from COUNTY, SERVICESITE, WICSTATUS, LEGALMUNICIPALITY.
CREATE VIEW V_ENROLLED_VS_CASELOAD_ASSIGNED AS
WITH RECURSIVE months(d) AS (
    SELECT date('now', 'localtime', 'start of month', '-10 years')
    UNION ALL SELECT date(d, '+1 month') FROM months WHERE d < date('now', 'localtime', 'start of month')),
counts(CYM, AGENCYID, SERVICESITEID, WICSTATUS, COUNTYCD, MUNICIPALITY, ASSIGNED, ENROLLED) AS (
    SELECT CAST(strftime('%Y%m', mo.d) AS int), mb.AGENCYID, mb.SERVICESITEID, COALESCE(c.CERTWICSTATUS, mb.WICSTATUS),
           h.COUNTYCD, h.LEGALMUNICIPALITYID, 0, COUNT(DISTINCT mb.STATEWICID)
    FROM months mo
    JOIN CERTCONTACT c ON c.CERTEFFECTIVEDATE < date(mo.d, '+1 month') AND c.CERTENDDATE >= mo.d
                      AND COALESCE(c.CERTTERMDATE, mo.d) >= mo.d
    JOIN MEMBER mb ON mb.STATEWICID = c.STATEWICID
    LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = mb.HOUSEHOLDID
    GROUP BY 1, 2, 3, 4, 5, 6
    UNION ALL
    SELECT CAST(strftime('%Y%m', mo.d) AS int), a.AGENCYID, a.SERVICESITEID, a.WICSTATUS, s.COUNTYCD, NULL, a.ASSIGNEDCASELOAD, 0
    FROM months mo
    CROSS JOIN STATUSASSIGNEDCASELOADSS a
    JOIN SERVICESITE s ON s.AGENCYID = a.AGENCYID AND s.SERVICESITEID = a.SERVICESITEID)
SELECT r.COUNTYCD AS COUNTY, co.NAME AS COUNTYDESC, r.SERVICESITEID AS SERVICESITEID, ss.SERVICESITENAME AS SERVICESITENAME,
       r.WICSTATUS AS WICSTATUS, ws.Description AS WICSTATUSDESC, r.MUNICIPALITY AS MUNICIPALITY, lm.NAME AS MUNICIPALITYDESC,
       CASE r.WICSTATUS WHEN 'P' THEN 1 WHEN 'B' THEN 2 WHEN 'N' THEN 3 WHEN 'I' THEN 4 WHEN 'C' THEN 5 ELSE 6 END AS WICSTATUSOrder,
       r.ASSIGNED AS CASELOADASSIGNED, r.ENROLLED AS ACTUALENROLLED, r.CYM AS PARTICIPATIONCYM
FROM counts r
LEFT JOIN COUNTY co ON co.COUNTYCD = r.COUNTYCD
LEFT JOIN SERVICESITE ss ON ss.AGENCYID = r.AGENCYID AND ss.SERVICESITEID = r.SERVICESITEID
LEFT JOIN WICSTATUS ws ON ws.WICSTATUS = r.WICSTATUS
LEFT JOIN LEGALMUNICIPALITY lm ON lm.LEGALMUNICIPALITYID = r.MUNICIPALITY;

-- ======== NonWicWomanList (019): outreach (non-WIC) women, and breastfeeding items issued to them (028)
-- V_NONWICWOMANINFANTLIST: 012 Mapping/NonWicWomanInfantListItemMapping.vb (NonWicMananger.GetNonWicWomen, the
-- outreach list's search by id, infant birth date or demographics, 019 frmNonWicWomanList.Search). In the product a
-- view: one row per infant of each outreach woman (NonWicWomanInfant), repeating the woman's fields (NonWicWoman,
-- whose mailing columns are named as the list item's properties); a woman with no infant gives one row with empty
-- infant fields (as NonWicWomanInfantListItems.AddNewWomanAndInfants builds the list after a save).
CREATE VIEW V_NONWICWOMANINFANTLIST AS
SELECT w.NonWicWomanId AS NonWicWomanId, w.LastName AS LastName, w.FirstName AS FirstName,
       w.MiddleInitial AS MiddleInitial, w.MailAddress AS Address, w.MailCity AS City, w.MailState AS State,
       w.MailZip AS ZipCode, w.Telephone1 AS Telephone, i.DateOfBirth AS InfantDOB, i.LastName AS InfantLastName,
       i.FirstName AS InfantFirstName, i.MiddleInitial AS InfantMiddleInitial
FROM NonWicWoman w
LEFT JOIN NonWicWomanInfant i ON i.NonWicWomanId = w.NonWicWomanId;

-- V_PRODUCTS_CLINIC: 051 WIC/Inventory/Mapping/ProductClinicListItemMapping.vb (InventoryManager.GetProductsAtClinic,
-- the items offered when breastfeeding items are issued, 028 frmItem.LoadItems). In the product a view: each product
-- (PRODUCT, its INVENTORY) with stock consigned to an inventory location (INVENTORYCONSIGNED); its name is the
-- manufacturer, brand and brand type (MANUFACTURER, MANUFACTURERBRAND, MANUFACTURERBRANDTYPE: 30 + 1 + 30 + 1 + 30, as
-- BFInventoryListItemMapping sizes PRODUCTNAME), its sub class use and type are their dictionary descriptions
-- (INVPDCTSUBCLASSUSE, INVPDCTSUBCLASSTYPE; the code where the dictionary has none). Its only caller passes the staff
-- member's LocationId (frmItem: CurrentStaffMember.Location.LocationId, as it does to
-- GetInventoryConsignedForProductClinic, which turns it into the inventory location by INVENTORYLOCATION.LOCATIONID),
-- so the column InventoryLocationId carries the LOCATIONID of the inventory location the stock is consigned to.
--
CREATE VIEW V_PRODUCTS_CLINIC AS
SELECT DISTINCT p.PRODUCTID AS ProductId,
       TRIM(COALESCE(m.NAME, '') || ' ' || COALESCE(b.DESCRIPTION, '') || ' ' || COALESCE(t.DESCRIPTION, '')) AS PRODUCTNAME,
       p.SUBCLASS AS SubClass, COALESCE(su.DESCRIPTION, p.SUBCLASSUSE) AS SUBCLASSUSE,
       COALESCE(st.DESCRIPTION, p.SUBCLASSTYPE) AS SUBCLASSTYPE, p.MANUFACTURERBRANDTYPEID AS ManufacturerBrandTypeId,
       inv.ISTRACKED AS IsTracked, il.LOCATIONID AS InventoryLocationId
FROM PRODUCT p
JOIN INVENTORY inv ON inv.PRODUCTID = p.PRODUCTID
JOIN INVENTORYCONSIGNED c ON c.INVENTORYID = inv.INVENTORYID
JOIN INVENTORYLOCATION il ON il.INVENTORYLOCATIONID = c.INVENTORYLOCATIONID
LEFT JOIN MANUFACTURER m ON m.MANUFACTURERID = p.MANUFACTURERID
LEFT JOIN MANUFACTURERBRAND b ON b.MANUFACTURERBRANDID = p.MANUFACTURERBRANDID
LEFT JOIN MANUFACTURERBRANDTYPE t ON t.MANUFACTURERBRANDTYPEID = p.MANUFACTURERBRANDTYPEID
LEFT JOIN REFERENCEDICTIONARY su ON su.CATEGORY = 'INVPDCTSUBCLASSUSE' AND su.EXTERNALID = p.SUBCLASSUSE
LEFT JOIN REFERENCEDICTIONARY st ON st.CATEGORY = 'INVPDCTSUBCLASSTYPE' AND st.EXTERNALID = p.SUBCLASSTYPE;

-- V_PRODUCTS: 051 WIC/Inventory/Mapping/ProductListItemMapping.vb (InventoryManager.GetProducts: the products of 025
-- Manage Inventory, its Add window, Record Replacement Item, the breastfeeding item lists). In the product a view: each
-- product (PRODUCT) named as in V_PRODUCTS_CLINIC, its class, sub class, unit of measure and status with their
-- dictionary descriptions (INVPDCTCLASS, INVPDCTSUBCLASS, INVPDCTUOM, INVPDCTSTATUS; the code where the dictionary has
-- none), and its stock record (INVENTORY; InventoryId 0 and not tracked while it has none).
CREATE VIEW V_PRODUCTS AS
SELECT p.PRODUCTID AS ProductId, p.MANUFACTURERBRANDID AS ManufacturerBrandId, p.MANUFACTURERBRANDTYPEID AS ManufacturerBrandTypeId,
       TRIM(COALESCE(m.NAME, '') || ' ' || COALESCE(b.DESCRIPTION, '') || ' ' || COALESCE(t.DESCRIPTION, '')) AS PRODUCTNAME,
       p.CLASS AS ProductClass, p.SUBCLASS AS SubClass, COALESCE(c.DESCRIPTION, p.CLASS) AS ClassDescription,
       COALESCE(sc.DESCRIPTION, p.SUBCLASS) AS SUBCLASSDESCRIPTION, COALESCE(su.DESCRIPTION, p.SUBCLASSUSE) AS SUBCLASSUSE,
       COALESCE(st.DESCRIPTION, p.SUBCLASSTYPE) AS SUBCLASSTYPE, COALESCE(u.DESCRIPTION, p.UNITOFMEASURE) AS UOMDescription,
       COALESCE(ps.DESCRIPTION, p.STATUS) AS ProductStatus, COALESCE(inv.INVENTORYID, 0) AS InventoryId,
       COALESCE(inv.ISTRACKED, 'N') AS ISTRACKED
FROM PRODUCT p
LEFT JOIN INVENTORY inv ON inv.PRODUCTID = p.PRODUCTID
LEFT JOIN MANUFACTURER m ON m.MANUFACTURERID = p.MANUFACTURERID
LEFT JOIN MANUFACTURERBRAND b ON b.MANUFACTURERBRANDID = p.MANUFACTURERBRANDID
LEFT JOIN MANUFACTURERBRANDTYPE t ON t.MANUFACTURERBRANDTYPEID = p.MANUFACTURERBRANDTYPEID
LEFT JOIN REFERENCEDICTIONARY c ON c.CATEGORY = 'INVPDCTCLASS' AND c.EXTERNALID = p.CLASS
LEFT JOIN REFERENCEDICTIONARY sc ON sc.CATEGORY = 'INVPDCTSUBCLASS' AND sc.EXTERNALID = p.SUBCLASS
LEFT JOIN REFERENCEDICTIONARY su ON su.CATEGORY = 'INVPDCTSUBCLASSUSE' AND su.EXTERNALID = p.SUBCLASSUSE
LEFT JOIN REFERENCEDICTIONARY st ON st.CATEGORY = 'INVPDCTSUBCLASSTYPE' AND st.EXTERNALID = p.SUBCLASSTYPE
LEFT JOIN REFERENCEDICTIONARY u ON u.CATEGORY = 'INVPDCTUOM' AND u.EXTERNALID = p.UNITOFMEASURE
LEFT JOIN REFERENCEDICTIONARY ps ON ps.CATEGORY = 'INVPDCTSTATUS' AND ps.EXTERNALID = p.STATUS;

-- V_BREASTPUMPISSUANCE: 051 WIC/Inventory/Mapping/InventoryIssuedListItemMapping.vb (InventoryManager.GetIssuanceHistory,
-- 028 frmIssuanceHistory; GetInventoryIssuedForProductClinic). In the product a view: each issue of an item
-- (INVENTORYISSUED) with its product (INVENTORY.PRODUCTID, named as in V_PRODUCTS_CLINIC, its SUBCLASS), whether it
-- is tracked (INVENTORY.ISTRACKED), the tracked item's serial number and status (INVENTORYITEM), the date it came
-- back, and the customer it went to (CUSTOMER): GetIssuanceHistory filters on StateWicId (a participant) or
-- NonWicWomanId (an outreach woman), and counselor mode keeps the rows with a counselor's name ("Last, First M" of
-- BFCOUNSELOR: 25 + 2 + 20 + 1 + 1 = 49, empty when the customer is no counselor).
CREATE VIEW V_BREASTPUMPISSUANCE AS
SELECT ii.INVENTORYISSUEDID AS InventoryIssuedId, ii.INVENTORYID AS InventoryId, ii.INVENTORYITEMID AS InventoryItemId,
       ii.CUSTOMERID AS CUSTOMERID, inv.PRODUCTID AS ProductId, ii.ISSUEDDATE AS IssuedDate, ii.QUANTITY AS Quantity,
       TRIM(COALESCE(m.NAME, '') || ' ' || COALESCE(b.DESCRIPTION, '') || ' ' || COALESCE(t.DESCRIPTION, '')) AS PRODUCTNAME,
       it.STATUS AS Status, it.SERIALNBR AS SerialNbr, ii.RETURNEDDATE AS ReturnedDate, p.SUBCLASS AS SubClass,
       CASE WHEN bc.BFCOUNSELORID IS NULL THEN ''
            ELSE RTRIM(COALESCE(bc.LASTNAME, '') || ', ' || COALESCE(bc.FIRSTNAME, '') || ' ' || COALESCE(bc.MIDDLEINITIAL, ''))
       END AS COUNSELORNAME,
       inv.ISTRACKED AS ISTRACKED, cu.STATEWICID AS StateWicId, cu.NONWICWOMANID AS NonWicWomanId,
       cu.BFCOUNSELORID AS BFCounselorId
FROM INVENTORYISSUED ii
JOIN INVENTORY inv ON inv.INVENTORYID = ii.INVENTORYID
LEFT JOIN PRODUCT p ON p.PRODUCTID = inv.PRODUCTID
LEFT JOIN MANUFACTURER m ON m.MANUFACTURERID = p.MANUFACTURERID
LEFT JOIN MANUFACTURERBRAND b ON b.MANUFACTURERBRANDID = p.MANUFACTURERBRANDID
LEFT JOIN MANUFACTURERBRANDTYPE t ON t.MANUFACTURERBRANDTYPEID = p.MANUFACTURERBRANDTYPEID
LEFT JOIN INVENTORYITEM it ON it.INVENTORYITEMID = ii.INVENTORYITEMID
LEFT JOIN CUSTOMER cu ON cu.CUSTOMERID = ii.CUSTOMERID
LEFT JOIN BFCOUNSELOR bc ON bc.BFCOUNSELORID = cu.BFCOUNSELORID;

-- ======== Appointments (P4: 005 frmAppointmentScheduling, frmViewAppointments, frmMissedAppointments)
-- V_MEMBERLIST: 055 Mapping/MemberListItemMapping.vb (ParticipantManager.GetMemberListItems, by household; the
-- scheduling window lists a household's members by it as "StateWicId - MemberName", 005 frmAppointmentScheduling
-- LoadMember). In the product a view: one row per member (MEMBER) with its household's mailing address
-- (HOUSEHOLD), its clinic's follow-up method and frequency (SERVICESITE), its WIC category's description
-- (WICSTATUS) and its name as the calendar shows it ("Last First M", as 043 CalendarManager's appointment query
-- builds MemberName).
CREATE VIEW V_MEMBERLIST AS
SELECT m.AGENCYID AS AgencyId, m.SERVICESITEID AS ServiceSiteId, m.HOUSEHOLDID AS HouseHoldId,
       m.STATEWICID AS StateWicId, m.FIRSTNAME AS FirstName,
       RTRIM(IFNULL(m.LASTNAME, '')) || ' ' || IFNULL(m.FIRSTNAME, '')
         || CASE WHEN m.MIDDLEINITIAL IS NULL OR m.MIDDLEINITIAL = '' THEN '' ELSE ' ' || RTRIM(m.MIDDLEINITIAL) END AS MemberName,
       m.WICSTATUS AS WICSTATUS, m.GENDER AS GENDER, m.DATEOFBIRTH AS DATEOFBIRTH,
       m.ISSUANCEFREQUENCY AS ISSUANCEFREQUENCY, s.FOLLOWUPFREQUENCY AS FOLLOWUPFREQUENCY,
       s.FOLLOWUPMETHOD AS FOLLOWUPMETHOD, h.MAILADDRESS AS MailAddress, h.MAILCITY AS MailCity,
       h.MAILSTATE AS MailState, h.MAILZIP AS MailZip, m.LASTNAME AS LASTNAME, m.ONPREMISESDTTM AS ONPREMISESDTTM,
       w.DESCRIPTION AS description
FROM MEMBER m
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
LEFT JOIN SERVICESITE s ON s.AGENCYID = m.AGENCYID AND s.SERVICESITEID = m.SERVICESITEID
LEFT JOIN WICSTATUS w ON w.WICSTATUS = m.WICSTATUS;

-- V_MissedAppointments: 043 WIC/Calendar/Mapping/MissedappointmentsMapping.designer.vb (CalendarManager.
-- GetMissedAppointments, by clinic and date range, WIC categories and whether classes count, for the missed
-- appointment follow-up window 005 frmMissedAppointments; and by household and day). In the product a view: each
-- appointment (APPOINTMENT) and each class enrollment (CLASSENROLLMENT of a CLASSSCHEDULE) dated before today that
-- was not kept, with its type (APPOINTMENTTYPE; a class is 'Group Nutrition' with its class type's TOPIC as the
-- group topic), the member (name "Last First M" as the calendar builds it, WicStatus the WIC category code the
-- window filters by, WicCategory its description), the household's mailing address, telephone and preferred
-- language, the agency and clinic names, and the follow-up recorded on it.
CREATE VIEW V_MissedAppointments AS
SELECT a.APPOINTMENTID AS AppointmentId, a.APPOINTMENTDATE AS AppointmentDate, a.STATEWICID AS StateWicID,
       a.HOUSEHOLDID AS HouseholdId, a.APPOINTMENTTYPEID AS AppointmentTypeID, t.DESCRIPTION AS AppointmentType,
       '' AS GroupTopic,
       RTRIM(IFNULL(m.LASTNAME, '')) || ' ' || IFNULL(m.FIRSTNAME, '')
         || CASE WHEN m.MIDDLEINITIAL IS NULL OR m.MIDDLEINITIAL = '' THEN '' ELSE ' ' || RTRIM(m.MIDDLEINITIAL) END AS MemberName,
       w.DESCRIPTION AS WicCategory, m.WICSTATUS AS WicStatus, h.MAILADDRESS AS MailAddress, h.MAILCITY AS MailCity,
       h.TELEPHONE1 AS Telephone1, a.AGENCYID AS AgencyId, ag.NAME AS AgencyName, a.SERVICESITEID AS ClinicId,
       s.SERVICESITENAME AS ClinicName, h.LANGUAGEPREFERENCE AS LANGUAGEPREFERENCE, a.FOLLOWUPDATE AS FOLLOWUPDATE,
       a.FOLLOWUPCOMMENT AS Followupcomments, a.FOLLOWUPCOMPLETED AS FOLLOWUPCOMPLETED, h.MAILSTATE AS MailState,
       h.MAILZIP AS MailZip
FROM APPOINTMENT a
LEFT JOIN APPOINTMENTTYPE t ON t.APPOINTMENTTYPEID = a.APPOINTMENTTYPEID
LEFT JOIN MEMBER m ON m.STATEWICID = a.STATEWICID
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = a.HOUSEHOLDID
LEFT JOIN WICSTATUS w ON w.WICSTATUS = m.WICSTATUS
LEFT JOIN AGENCY ag ON ag.AGENCYID = a.AGENCYID
LEFT JOIN SERVICESITE s ON s.AGENCYID = a.AGENCYID AND s.SERVICESITEID = a.SERVICESITEID
WHERE IFNULL(a.APPOINTMENTKEPT, 'N') <> 'Y' AND a.APPOINTMENTDATE < date('now', 'localtime')
UNION ALL
SELECT ce.ENROLLMENTID, cs.CLASSDATE, ce.STATEWICID, ce.HOUSEHOLDID, cs.CLASSTYPEID, 'Group Nutrition', ct.TOPIC,
       RTRIM(IFNULL(m.LASTNAME, '')) || ' ' || IFNULL(m.FIRSTNAME, '')
         || CASE WHEN m.MIDDLEINITIAL IS NULL OR m.MIDDLEINITIAL = '' THEN '' ELSE ' ' || RTRIM(m.MIDDLEINITIAL) END,
       w.DESCRIPTION, m.WICSTATUS, h.MAILADDRESS, h.MAILCITY, h.TELEPHONE1, cs.AGENCYID, ag.NAME, cs.SERVICESITEID,
       s.SERVICESITENAME, h.LANGUAGEPREFERENCE, ce.FOLLOWUPDATE, ce.FOLLOWUPCOMMENTS, ce.FOLLOWUPCOMPLETED,
       h.MAILSTATE, h.MAILZIP
FROM CLASSENROLLMENT ce
JOIN CLASSSCHEDULE cs ON cs.CLASSSCHEDULEID = ce.CLASSSCHEDULEID
LEFT JOIN CLASSTYPE ct ON ct.CLASSTYPEID = cs.CLASSTYPEID
LEFT JOIN MEMBER m ON m.STATEWICID = ce.STATEWICID
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = ce.HOUSEHOLDID
LEFT JOIN WICSTATUS w ON w.WICSTATUS = m.WICSTATUS
LEFT JOIN AGENCY ag ON ag.AGENCYID = cs.AGENCYID
LEFT JOIN SERVICESITE s ON s.AGENCYID = cs.AGENCYID AND s.SERVICESITEID = cs.SERVICESITEID
WHERE IFNULL(ce.ENROLLMENTKEPT, 'N') <> 'Y' AND cs.CLASSDATE < date('now', 'localtime');

-- CHILD again, for F2 certify (a child member is saved and read back by ParticipantManager.SaveParticipant/GetChild):
-- HEALTHFACILITYID holds the Int32 HealthFacilityId of 055 Mapping/Mappings.vb (NumericId), so int, not varchar;
-- read back as text it could not be set on Child (MissingMethodException Child.HealthFacilityId).
CREATE TABLE CHILD (
    STATEWICID varchar(8) NOT NULL,
    MOTHERSTATEWICID varchar(8) NULL,
    EVERBREASTFED varchar(1) NULL,
    CURRENTLYBREASTFED varchar(1) NULL,
    AMOUNTBREASTFEEDING varchar(1) NULL,
    BREASTFEEDINGBEGAN datetime NULL,
    BREASTFEEDINGEND datetime NULL,
    BFINFORMATIONDATE datetime NULL,
    AGEINTROFORMULA varchar(1) NULL,
    MULTIPLEBIRTH varchar(1) NULL,
    WEIGHTPOUNDS int NULL,
    WEIGHTOUNCES int NULL,
    LENGTHINCHES int NULL,
    LENGTHEIGHTHS int NULL,
    PREMATUREBIRTH varchar(1) NULL,
    WEEKSGESTATION int NULL,
    DAYSGESTATION int NULL,
    MOTHERDOB datetime NULL,
    HEALTHFACILITYID int NULL,
    IMMUNIZATIONCONSENT varchar(1) NULL,
    REGISTRYID varchar(15) NULL,
    IMMUNIZATIONSTATUS varchar(1) NULL,
    IMMUNIZATIONSTATUSUPDATEDATE datetime NULL,
    REFUSEDVACCINATIONREASON varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    UPDATERECORD varchar(1) NULL,
    IMMUNIZATIONSTATUSSOURCE varchar(1) NULL,
    BFVERIFIEDDATE datetime NULL,
    BFVERIFIEDUPDATEDATE datetime NULL,
    SUPPFEEDBEGANDATE datetime NULL,
    TVVIDEOVIEWING varchar(1) NULL,
    HOUSEHOLDSMOKING varchar(1) NULL,
    SOLIDSINTRODUCEDDATE datetime NULL,
    BIRTHINFOUNKNOWN varchar(1) NULL,
    DIABETESMELLITUS varchar(1) NULL,
    HYPERTENSION varchar(1) NULL,
    CURRENTLYBREASTFEDBEYONDONEYEAR varchar(1) NULL,
    PRIMARY KEY (STATEWICID)
);

-- ======== Participant List reports (P8: 062 frmGenerateReports, frmStateOfficeReportList)
-- V_DelayedBloodWorkListItems: 055 Mapping/BloodWorkListItemMapping.vb (ParticipantManager.GetDelayedBloodWorkListItems,
-- by agency and clinics, ordered by clinic name and LastName; the Delayed Blood Work report). In the product a view: each
-- certified, not terminated member whose latest blood work result was recorded as delayed (DELAYEDBLOODWORK = 'Y'), with
-- the date the certification may be ended for it: the certification's start plus the state's days certified with blood
-- work delayed (CERTLIMITWITHDELAYEDBLOODWORK, as the nightly batch's check counts them).
CREATE VIEW V_DelayedBloodWorkListItems AS
SELECT s.SERVICESITENAME AS ServiceSiteName, m.STATEWICID AS StateWicId,
       RTRIM(IFNULL(m.LASTNAME, '')) || ', ' || IFNULL(m.FIRSTNAME, '') AS ParticipantName, m.LASTNAME AS LastName,
       m.AGENCYID AS AgencyId, m.SERVICESITEID AS ServiceSiteId, a.NAME AS AgencyName, b.RESULTDATE AS ResultDate,
       DATEADD(day, (SELECT CAST(r.VALUE AS int) FROM STATEBUSINESSRULES r WHERE r.CATEGORYID = 'CERTLIMITWITHDELAYEDBLOODWORK'),
               m.CERTSTARTDATE) AS PossibleTerminationDate
FROM MEMBER m
JOIN BLOODWORK b ON b.STATEWICID = m.STATEWICID
     AND NOT EXISTS (SELECT 1 FROM BLOODWORK x WHERE x.STATEWICID = b.STATEWICID AND x.RESULTDATE > b.RESULTDATE)
JOIN AGENCY a ON a.AGENCYID = m.AGENCYID
JOIN SERVICESITE s ON s.AGENCYID = m.AGENCYID AND s.SERVICESITEID = m.SERVICESITEID
WHERE b.DELAYEDBLOODWORK = 'Y' AND IFNULL(m.TERMINATED, 'N') <> 'Y' AND m.VALIDCERTIFICATION = 'Y';

-- V_AVERAGEPARTICIPANTS_PERFORMULATYPE: the query text of the Average Participants per Formula Type report (050
-- FoodInstrumentsManager.GetAverageParticipantsPerFormulaType reads its SQLTEXT, fills {AGENCYID}, {CLINICID}, the range
-- {STARTDATE}-{ENDDATE}, the twelve {..MONTH}/{..YEAR} pairs and '{numberOfMonths}', and for the state or an agency takes
-- out the filters and clinic/agency columns by their exact text; 062 AverageParticipantsPerFormulaItem reads the columns).
-- The text: for each infant formula (FOODITEM of the base category '3') on the benefits issued in the range, the
-- participants issued it in each month and their average a month.
CREATE VIEW V_AVERAGEPARTICIPANTS_PERFORMULATYPE AS
SELECT 'SELECT P.AGENCYID, P.AGENCYNAME, P.ClinicID, P.ClinicName, P.FORMULA,
 SUM(CASE WHEN P.M = {FIRSTMONTH} AND P.Y = {FIRSTYEAR} THEN 1 ELSE 0 END) AS FIRSTMONTH,
 SUM(CASE WHEN P.M = {SECONDMONTH} AND P.Y = {SECONDYEAR} THEN 1 ELSE 0 END) AS SECONDMONTH,
 SUM(CASE WHEN P.M = {THIRDMONTH} AND P.Y = {THIRDYEAR} THEN 1 ELSE 0 END) AS THIRDMONTH,
 SUM(CASE WHEN P.M = {FOURTHMONTH} AND P.Y = {FOURTHYEAR} THEN 1 ELSE 0 END) AS FOURTHMONTH,
 SUM(CASE WHEN P.M = {FIFTHMONTH} AND P.Y = {FIFTHYEAR} THEN 1 ELSE 0 END) AS FIFTHMONTH,
 SUM(CASE WHEN P.M = {SIXTHMONTH} AND P.Y = {SIXTHYEAR} THEN 1 ELSE 0 END) AS SIXTHMONTH,
 SUM(CASE WHEN P.M = {SEVENTHMONTH} AND P.Y = {SEVENTHYEAR} THEN 1 ELSE 0 END) AS SEVENTHMONTH,
 SUM(CASE WHEN P.M = {EIGHTHMONTH} AND P.Y = {EIGHTHYEAR} THEN 1 ELSE 0 END) AS EIGHTMONTH,
 SUM(CASE WHEN P.M = {NINETHMONTH} AND P.Y = {NINETHYEAR} THEN 1 ELSE 0 END) AS NINETHMONTH,
 SUM(CASE WHEN P.M = {TENTHMONTH} AND P.Y = {TENTHYEAR} THEN 1 ELSE 0 END) AS TENTHMONTH,
 SUM(CASE WHEN P.M = {ELEVENTHMONTH} AND P.Y = {ELEVENTHYEAR} THEN 1 ELSE 0 END) AS ELEVENTHMONTH,
 SUM(CASE WHEN P.M = {TWELVETHMONTH} AND P.Y = {TWELVETHYEAR} THEN 1 ELSE 0 END) AS TWELVEMONTH,
 COUNT(*) / ''{numberOfMonths}'' AS AVERAGEPARTICIPANTS
FROM (SELECT DISTINCT A.AGENCYID AS  AGENCYID, A.NAME As AGENCYNAME, SS.SERVICESITEID AS ClinicID, SS.SERVICESITENAME As ClinicName,
 FI.DESCRIPTION AS FORMULA, FIS.STATEWICID AS STATEWICID, MONTH(FIS.ISSUEDDATE) AS M, YEAR(FIS.ISSUEDDATE) AS Y
 FROM FOODINSTRUMENTSET FIS
 JOIN FOODINSTRUMENT F ON F.FOODINSTRUMENTSETID = FIS.FOODINSTRUMENTSETID
 JOIN FOODINSTRUMENTITEM FII ON FII.FOODINSTRUMENTID = F.FOODINSTRUMENTID
 JOIN FOODITEM FI ON FI.FOODITEMID = FII.FOODITEMID AND FI.BASEFOODCATEGORYID = ''A''
 JOIN AGENCY A ON A.AGENCYID = FIS.AGENCYID
 JOIN SERVICESITE SS ON SS.AGENCYID = FIS.AGENCYID AND SS.SERVICESITEID = FIS.SERVICESITEID
 WHERE FIS.ISSUEDDATE >= ''{STARTDATE}'' AND FIS.ISSUEDDATE < DATEADD(day, 1, ''{ENDDATE}'')
 AND	FIS.AGENCYID=''{AGENCYID}''
 AND 	FIS.SERVICESITEID=''{CLINICID}'') P
GROUP BY P.AGENCYID, P.AGENCYNAME, P.ClinicID, P.ClinicName, P.FORMULA
ORDER BY P.AGENCYID, P.ClinicID, P.FORMULA' AS SQLTEXT;

-- V_CLINIC_ACTIVITY: 044 Mapping/ClinicActivityListItemMapping.vb (CaseLoadManager.GetClinicActivityItems) and the Clinic
-- Activity report's procedures (uspClinicActivity_Select, uspClinicActivitySTATE_Select; their F, N, S, E, T, TI, TO
-- and A columns are these counts in the mapping's order, A last). Each clinic's activity in a month (CYM, CCYYMM):
-- the food benefits (food instruments) issued there, the certifications started there that are a participant's first
-- (new) or follow an earlier one (subsequent), the education contacts of its members, the certifications ended
-- (CERTTERMDATE) there, the participants reported participating (CASELOADCOUNT RPTEDTHISMONTH, each once), and the
-- transfers (TRANSFERHISTORY) into and out of it.
CREATE VIEW V_CLINIC_ACTIVITY AS
SELECT e.AGENCYID AS AGENCYID, a.NAME AS AGENCYNAME, e.SERVICESITEID AS SERVICESITEID, s.SERVICESITENAME AS SERVICESITENAME,
       SUM(e.FLAG = 'F') AS FOODBENEFITCNT, SUM(e.FLAG = 'N') AS NEWCERTCNT, SUM(e.FLAG = 'S') AS SUBCERTCNT,
       SUM(e.FLAG = 'E') AS EDUCNT, SUM(e.FLAG = 'T') AS TERMCNT, SUM(e.FLAG = 'A') AS ACTUALPARTCNT,
       SUM(e.FLAG = 'TI') AS TRANFERINCNT, SUM(e.FLAG = 'TO') AS TRANFEROUTCNT, e.CYM AS CYM
FROM (
    SELECT fs.AGENCYID, fs.SERVICESITEID, 'F' AS FLAG, CAST(strftime('%Y%m', fs.ISSUEDDATE) AS int) AS CYM
    FROM FOODINSTRUMENT fi JOIN FOODINSTRUMENTSET fs ON fs.FOODINSTRUMENTSETID = fi.FOODINSTRUMENTSETID
    UNION ALL
    SELECT c.AGENCYID, c.SERVICESITEID,
           CASE WHEN EXISTS (SELECT 1 FROM CERTCONTACT p WHERE p.STATEWICID = c.STATEWICID AND p.CERTSTARTDATE < c.CERTSTARTDATE) THEN 'S' ELSE 'N' END,
           CAST(strftime('%Y%m', c.CERTSTARTDATE) AS int)
    FROM CERTCONTACT c
    UNION ALL
    SELECT m.AGENCYID, m.SERVICESITEID, 'E', CAST(strftime('%Y%m', ec.CONTACTDATE) AS int)
    FROM EDUCATIONCONTACT ec JOIN MEMBER m ON m.STATEWICID = ec.STATEWICID
    UNION ALL
    SELECT c.AGENCYID, c.SERVICESITEID, 'T', CAST(strftime('%Y%m', c.CERTTERMDATE) AS int) FROM CERTCONTACT c WHERE c.CERTTERMDATE IS NOT NULL
    UNION ALL
    SELECT cc.AGENCYID, cc.SERVICESITEID, 'A', cc.PARTICIPATIONCYM
    FROM (SELECT DISTINCT AGENCYID, SERVICESITEID, PARTICIPATIONCYM, STATEWICID FROM CASELOADCOUNT WHERE RPTEDTHISMONTH = 'Y') cc
    UNION ALL
    SELECT t.TOAGENCYID, t.TOSERVICESITEID, 'TI', CAST(strftime('%Y%m', t.EFFECTIVEDATE) AS int) FROM TRANSFERHISTORY t
    UNION ALL
    SELECT t.FROMAGENCYID, t.FROMSERVICESITEID, 'TO', CAST(strftime('%Y%m', t.EFFECTIVEDATE) AS int) FROM TRANSFERHISTORY t) e
JOIN AGENCY a ON a.AGENCYID = e.AGENCYID
JOIN SERVICESITE s ON s.AGENCYID = e.AGENCYID AND s.SERVICESITEID = e.SERVICESITEID
GROUP BY e.AGENCYID, a.NAME, e.SERVICESITEID, s.SERVICESITENAME, e.CYM;

-- V_STAFFACTIVITY_EVENTS: each piece of work a staff member recorded, for the Staff Activity report (055
-- ParticipantManager.GetStaffActivityReportData): the user, the clinic it was for (its own, or the member's), the date
-- and a FLAG naming the report's count it goes to (AP appointment scheduled, DU member data updated, IR income
-- screening, HB height/weight or blood work, HI health note, DI diet intake, FP food prescription, NE nutrition education
-- contact, RF referral, CE certification, CK benefit issued, MC mid-certification completed).
CREATE VIEW V_STAFFACTIVITY_EVENTS AS
SELECT e.USERID AS USERID, e.AGENCYID AS AGENCYID, a.NAME AS AGENCYNAME, e.SERVICESITEID AS SERVICESITEID,
       s.SERVICESITENAME AS SERVICESITENAME, e.FLAG AS FLAG, e.D AS D
FROM (
    SELECT CREATEUSERID AS USERID, AGENCYID, SERVICESITEID, 'AP' AS FLAG, CREATEDTTM AS D FROM APPOINTMENT
    UNION ALL SELECT MODIFYUSERID, AGENCYID, SERVICESITEID, 'DU', MODIFYDTTM FROM MEMBER
    UNION ALL SELECT x.CREATEUSERID, m.AGENCYID, m.SERVICESITEID, 'IR', x.SCREENDATE FROM INCOMECONTACT x JOIN MEMBER m ON m.STATEWICID = x.STATEWICID
    UNION ALL SELECT x.CREATEUSERID, m.AGENCYID, m.SERVICESITEID, 'HB', x.MEASUREMENTDATE FROM ANTHROPCONTACT x JOIN MEMBER m ON m.STATEWICID = x.STATEWICID
    UNION ALL SELECT x.CREATEUSERID, m.AGENCYID, m.SERVICESITEID, 'HB', x.RESULTDATE FROM BLOODWORK x JOIN MEMBER m ON m.STATEWICID = x.STATEWICID
    UNION ALL SELECT x.CREATEUSERID, m.AGENCYID, m.SERVICESITEID, 'HI', x.CREATEDTTM FROM HEALTHNOTE x JOIN MEMBER m ON m.STATEWICID = x.STATEWICID
    UNION ALL SELECT x.CREATEUSERID, m.AGENCYID, m.SERVICESITEID, 'DI', x.CONTACTDATE FROM DIETINTAKECONTACT x JOIN MEMBER m ON m.STATEWICID = x.STATEWICID
    UNION ALL SELECT x.CREATEUSERID, m.AGENCYID, m.SERVICESITEID, 'FP', x.PRESCRIPTIONDATE FROM FOODPRESCRIPTION x JOIN MEMBER m ON m.STATEWICID = x.STATEWICID
    UNION ALL SELECT x.CREATEUSERID, m.AGENCYID, m.SERVICESITEID, 'NE', x.CONTACTDATE FROM EDUCATIONCONTACT x JOIN MEMBER m ON m.STATEWICID = x.STATEWICID
    UNION ALL SELECT x.CREATEUSERID, m.AGENCYID, m.SERVICESITEID, 'RF', x.REFERRALDATE FROM REFERRALCONTACT x JOIN MEMBER m ON m.STATEWICID = x.STATEWICID
    UNION ALL SELECT CREATEUSERID, AGENCYID, SERVICESITEID, 'CE', CERTSTARTDATE FROM CERTCONTACT
    UNION ALL SELECT fs.CREATEUSERID, fs.AGENCYID, fs.SERVICESITEID, 'CK', fs.ISSUEDDATE
    FROM FOODINSTRUMENT fi JOIN FOODINSTRUMENTSET fs ON fs.FOODINSTRUMENTSETID = fi.FOODINSTRUMENTSETID
    UNION ALL SELECT x.CompletedUserID, c.AGENCYID, c.SERVICESITEID, 'MC', x.CompletedDate
    FROM MIDCERTIFICATION x JOIN CERTCONTACT c ON c.CERTIFICATIONID = x.CertificationID) e
JOIN AGENCY a ON a.AGENCYID = e.AGENCYID
JOIN SERVICESITE s ON s.AGENCYID = e.AGENCYID AND s.SERVICESITEID = e.SERVICESITEID;

-- V_STAFFACTIVITY and V_STAFFACTIVITY_STATEWIDE: the query texts of the Staff Activity report (055
-- ParticipantManager.GetStaffActivityReportData reads SQLTEXT and fills SELECTEDMONTH and SELECTEDYEAR with numbers;
-- for a clinic or an agency it adds the filter after "WHERE UP.USERID=C.USERID", and for an agency takes the clinic
-- columns out by their exact text). The texts: for each user (USERPROFILE) and clinic, or for each user statewide
-- (the same text without the agency and clinic columns), how many of each piece of work (V_STAFFACTIVITY_EVENTS) the user recorded in that month, in the order of the
-- report's columns.
CREATE VIEW V_STAFFACTIVITY AS
SELECT 'SELECT UP.USERID AS USERID, C.AGENCYID AS AGENCYID, C.AGENCYNAME AS AGENCYNAME, C.SERVICESITEID, C.SERVICESITENAME,
 SUM(CASE WHEN C.FLAG = ''AP'' THEN 1 ELSE 0 END) AS APPTSCHEDULEDCOUNT, SUM(CASE WHEN C.FLAG = ''DU'' THEN 1 ELSE 0 END) AS DEMOUPDATE,
 SUM(CASE WHEN C.FLAG = ''IR'' THEN 1 ELSE 0 END) AS INCOMERECORD, SUM(CASE WHEN C.FLAG = ''HB'' THEN 1 ELSE 0 END) AS HTWTBLOOD,
 SUM(CASE WHEN C.FLAG = ''HI'' THEN 1 ELSE 0 END) AS HEALTHINFO, SUM(CASE WHEN C.FLAG = ''DI'' THEN 1 ELSE 0 END) AS DIETINTAKE,
 SUM(CASE WHEN C.FLAG = ''FP'' THEN 1 ELSE 0 END) AS FOODPRESCRIPTION, SUM(CASE WHEN C.FLAG = ''NE'' THEN 1 ELSE 0 END) AS NUTRITIONEDUCATIONCONTACT,
 SUM(CASE WHEN C.FLAG = ''RF'' THEN 1 ELSE 0 END) AS REFERRALCOUNT, SUM(CASE WHEN C.FLAG = ''CE'' THEN 1 ELSE 0 END) AS CERTSDONE,
 SUM(CASE WHEN C.FLAG = ''CK'' THEN 1 ELSE 0 END) AS CHECKSISSUED, SUM(CASE WHEN C.FLAG = ''MC'' THEN 1 ELSE 0 END) AS MIDCERTSDONE
FROM USERPROFILE UP, V_STAFFACTIVITY_EVENTS C
WHERE UP.USERID=C.USERID AND MONTH(C.D) = SELECTEDMONTH AND YEAR(C.D) = SELECTEDYEAR
GROUP BY UP.USERID, C.AGENCYID, C.AGENCYNAME, C.SERVICESITEID, C.SERVICESITENAME
ORDER BY UP.USERID' AS SQLTEXT;

CREATE VIEW V_STAFFACTIVITY_STATEWIDE AS
SELECT REPLACE(REPLACE(SQLTEXT, 'C.AGENCYID AS AGENCYID, C.AGENCYNAME AS AGENCYNAME, C.SERVICESITEID, C.SERVICESITENAME,',
       ''''' AS AGENCYID, '''' AS AGENCYNAME, '''' AS SERVICESITEID, '''' AS SERVICESITENAME,'),
       ', C.AGENCYID, C.AGENCYNAME, C.SERVICESITEID, C.SERVICESITENAME', '') AS SQLTEXT
FROM V_STAFFACTIVITY;

-- V_PARTICIPANT_HIGHRISK: the query texts of the high-risk participant lists (055 ParticipantManager). SQLTEXT1
-- (GetNonAppointmentHighRiskParticipants fills {AGENCYID} and {CLINICID}, one clinic a run): the clinic's members whose
-- current certification is high risk (the certification flagged, or a high-risk risk factor assigned to it, which is
-- the reason) and who have no appointment from today on, with their latest appointment. SQLTEXT2
-- (GetHighRiskParticipantsSummary, the state high-risk summary: fills '{Month}' and '{Year}' with numbers, and
-- {AGENCYID} by agency, otherwise takes out "AND MEMBER.AGENCYID='{AGENCYID}'"): for each clinic, how many members had
-- a high-risk certification take effect in that month without and with an appointment from today on.
CREATE VIEW V_PARTICIPANT_HIGHRISK AS
SELECT 'SELECT RTRIM(ISNULL(m.LASTNAME, '''')) + '', '' + ISNULL(m.FIRSTNAME, '''') AS MEMBERNAME, m.DATEOFBIRTH,
 ISNULL(h.TELEPHONE1, '''') AS PHONENUMBER, m.STATEWICID,
 ISNULL((SELECT MIN(rr.DESCRIPTION) FROM RISKFACTOR rf JOIN RISKFACTORREFERENCE rr ON rr.RISKFACTORID = rf.RISKFACTORID
  WHERE rf.CERTIFICATIONID = c.CERTIFICATIONID AND rf.HIGHRISK = ''Y''), '''') AS HIGHRISKREASON,
 h.MAILADDRESS, h.MAILCITY, h.MAILSTATE, h.MAILZIP AS ZIPCODE,
 (SELECT MAX(p.APPOINTMENTDATE) FROM APPOINTMENT p WHERE p.STATEWICID = m.STATEWICID) AS LastAppointmentDate,
 c.CERTENDDATE, c.CERTEFFECTIVEDATE, m.WICSTATUS, m.AGENCYID, a.NAME, m.SERVICESITEID AS CLINICID, s.SERVICESITENAME
FROM MEMBER m
JOIN CERTCONTACT c ON c.CERTIFICATIONID = m.CERTIFICATIONID
JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
JOIN AGENCY a ON a.AGENCYID = m.AGENCYID
JOIN SERVICESITE s ON s.AGENCYID = m.AGENCYID AND s.SERVICESITEID = m.SERVICESITEID
WHERE m.AGENCYID = ''{AGENCYID}'' AND m.SERVICESITEID = ''{CLINICID}'' AND ISNULL(m.TERMINATED, ''N'') <> ''Y''
 AND (c.HIGHRISK = ''Y'' OR EXISTS (SELECT 1 FROM RISKFACTOR rf WHERE rf.CERTIFICATIONID = c.CERTIFICATIONID AND rf.HIGHRISK = ''Y''))
 AND NOT EXISTS (SELECT 1 FROM APPOINTMENT p WHERE p.STATEWICID = m.STATEWICID AND p.APPOINTMENTDATE >= CAST(GETDATE() AS date))
ORDER BY m.LASTNAME, m.FIRSTNAME' AS SQLTEXT1,
'SELECT MEMBER.AGENCYID, a.NAME, MEMBER.SERVICESITEID AS CLINICID, s.SERVICESITENAME,
 SUM(CASE WHEN EXISTS (SELECT 1 FROM APPOINTMENT p WHERE p.STATEWICID = MEMBER.STATEWICID AND p.APPOINTMENTDATE >= CAST(GETDATE() AS date)) THEN 0 ELSE 1 END) AS NumWOAppt,
 SUM(CASE WHEN EXISTS (SELECT 1 FROM APPOINTMENT p WHERE p.STATEWICID = MEMBER.STATEWICID AND p.APPOINTMENTDATE >= CAST(GETDATE() AS date)) THEN 1 ELSE 0 END) AS NumWithAppt
FROM CERTCONTACT c
JOIN MEMBER ON MEMBER.STATEWICID = c.STATEWICID
JOIN AGENCY a ON a.AGENCYID = MEMBER.AGENCYID
JOIN SERVICESITE s ON s.AGENCYID = MEMBER.AGENCYID AND s.SERVICESITEID = MEMBER.SERVICESITEID
WHERE MONTH(c.CERTEFFECTIVEDATE) = ''{Month}'' AND YEAR(c.CERTEFFECTIVEDATE) = ''{Year}''
 AND (c.HIGHRISK = ''Y'' OR EXISTS (SELECT 1 FROM RISKFACTOR rf WHERE rf.CERTIFICATIONID = c.CERTIFICATIONID AND rf.HIGHRISK = ''Y''))
 AND MEMBER.AGENCYID=''{AGENCYID}''
GROUP BY MEMBER.AGENCYID, a.NAME, MEMBER.SERVICESITEID, s.SERVICESITENAME
ORDER BY MEMBER.AGENCYID, MEMBER.SERVICESITEID' AS SQLTEXT2;

-- V_Upcoming_HighRisk_Appointments (043 CalendarManager.GetUpcomingHighRiskAppointments: the clinic's Upcoming High Risk
-- Appointments report, 005 frmReportDialog; the caller filters by agency, clinic, date range and resource): each
-- appointment of a member whose current certification is high risk (the certification flagged, or a high-risk risk
-- factor assigned to it), with the clinic, the resource and the household's telephone and interpreter flag.
CREATE VIEW V_Upcoming_HighRisk_Appointments AS
SELECT p.AGENCYID AS AgencyId, p.SERVICESITEID AS ServiceSiteID, s.SERVICESITENAME AS ServiceSiteName,
       RTRIM(COALESCE(m.LASTNAME, '')) || ', ' || COALESCE(m.FIRSTNAME, '') AS MemberName,
       p.APPOINTMENTDATE AS AppointmentDate, p.APPOINTMENTTIME AS Appointmenttime,
       p.APPOINTMENTRESOURCEID AS AppointmentResourceID, r.NAME AS ResourceName, p.STATEWICID AS StateWicID,
       p.HOUSEHOLDID AS HouseholdId, 'Y' AS HighRisk, COALESCE(h.INTERPRETERNEEDED, 'N') AS InterpreterNeeded,
       h.TELEPHONE1 AS Telephone1, p.APPOINTMENTTYPEID AS AppointmentTypeID
FROM APPOINTMENT p
JOIN MEMBER m ON m.STATEWICID = p.STATEWICID
JOIN CERTCONTACT c ON c.CERTIFICATIONID = m.CERTIFICATIONID
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
LEFT JOIN SERVICESITE s ON s.AGENCYID = p.AGENCYID AND s.SERVICESITEID = p.SERVICESITEID
LEFT JOIN APPOINTMENTRESOURCE r ON r.APPOINTMENTRESOURCEID = p.APPOINTMENTRESOURCEID
WHERE c.HIGHRISK = 'Y' OR EXISTS (SELECT 1 FROM RISKFACTOR rf WHERE rf.CERTIFICATIONID = c.CERTIFICATIONID AND rf.HIGHRISK = 'Y');

-- ======== ParticipantFolder issuing food benefits (F5: 009 frmChecksIssuance / CheckProcess)
-- V_OUTSTANDINGSETS: 050 Mapping/FoodInstrumentSetListItemMapping.vb and FoodInstrumetSetListItemMapping.vb
-- (FoodInstrumentsManager.GetOutStandingSets, which issuing benefits, 009 CheckProcess.addItemsToHHIssuedFiSetListItems,
-- reads for each member to find the sets already issued: so a month is not issued twice, the next set follows the
-- last one, and voided sets are told apart). In the product a view: one row per food instrument of each food
-- instrument set (FOODINSTRUMENTSET, FOODINSTRUMENT; a set without instruments gives one row with empty instrument
-- fields), with the set's dates and the instrument's serial number, delivery type and void / stolen / lost / paid
-- dates, and the member's name (MEMBER, "Last, First").
CREATE VIEW V_OUTSTANDINGSETS AS
SELECT s.FIRSTUSEDATE AS FirstUseDate, f.VOIDEDDATE AS VoidedDate, f.REPORTEDSTOLENDATE AS ReportedStolenDate,
       f.REPORTEDLOSTDATE AS ReportedLostDate, s.LASTUSEDATE AS LastUseDate, s.ISSUEDDATE AS IssuedDate,
       s.STATEWICID AS StateWICID, s.FOODINSTRUMENTSETID AS FoodInstrumentSetID,
       RTRIM(IFNULL(m.LASTNAME, '')) || ', ' || IFNULL(m.FIRSTNAME, '') AS MemberName, f.SERIALNO AS SerialNo,
       s.PARTICIPATIONDATE AS ParticipationDate, f.DELIVERYSYSTEMTYPE AS DeliverySystemType,
       s.PRINTEDFDTU AS PRINTEDFDTU, f.PAIDDATE AS PAIDDATE
FROM FOODINSTRUMENTSET s
LEFT JOIN FOODINSTRUMENT f ON f.FOODINSTRUMENTSETID = s.FOODINSTRUMENTSETID
LEFT JOIN MEMBER m ON m.STATEWICID = s.STATEWICID;

-- V_MEMBERINFOS again (made a view above): its LastCheckLDTU, which 009 CheckProcess.GetQualifiedMembers weighs
-- against CLN_AllowFutureBenefitsWithinDays before a member gets more benefits, is the last day to use of the
-- member's latest food instrument set that still has a usable instrument (not voided, or a direct-ship one voided
-- after it was paid: the rule of 050 FoodInstrumentsManager.UpdateLastCheckLDTU), else MEMBER.LASTCHECKLDTU. Offline
-- nothing keeps MEMBER.LASTCHECKLDTU up to date when benefits are saved (in the product the server does, by
-- UpdateLastCheckLDTUForList), so without this a member could be issued the next month straight away.
CREATE VIEW V_MEMBERINFOS AS
SELECT (SELECT b.DELAYEDBLOODWORK FROM BLOODWORK b WHERE b.STATEWICID = m.STATEWICID
        ORDER BY b.RESULTDATE DESC LIMIT 1) AS DELAYEDBLOODWORK,
       m.STATEWICID AS stateWICID, m.HOUSEHOLDID AS HouseholdId, m.FIRSTNAME AS FirstName, m.AGENCYID AS AGENCYID,
       m.SERVICESITEID AS ClinicId, m.ISSUANCEFREQUENCY AS ISSUANCEFREQUENCY, m.LASTNAME AS LastName,
       m.MIDDLEINITIAL AS MiddleInitial, m.WICSTATUS AS WicStatus, m.CERTIFICATIONDUEDATE AS CertificationDueDate,
       m.VALIDCERTIFICATION AS ValidCertification, m.TERMINATED AS Terminated, m.HIGHRISK AS HighRisk,
       m.WAITLISTBEGINDATE AS WaitListBeginDate, m.WAITLISTENDDATE AS WaitListEndDate, COALESCE((SELECT MAX(s.LASTUSEDATE) FROM FOODINSTRUMENTSET s WHERE s.STATEWICID = m.STATEWICID
                AND EXISTS (SELECT 1 FROM FOODINSTRUMENT f WHERE f.FOODINSTRUMENTSETID = s.FOODINSTRUMENTSETID
                            AND (f.VOIDEDDATE IS NULL OR (f.DELIVERYSYSTEMTYPE = 'D' AND f.PAIDDATE IS NOT NULL)))),
                m.LASTCHECKLDTU) AS LastCheckLDTU,
       m.DATEOFBIRTH AS DateOfBirth, m.CATEGORICALINELIGIBILITYDATE AS CategoricalIneligibilityDate,
       m.CERTIFICATIONID AS CertificationId, c.CERTSTARTDATE AS CertStartDate, c.CERTENDDATE AS CertEndDate,
       c.CERTEFFECTIVEDATE AS CertEffectiveDate, c.CERTTERMREASON AS Reasonremoved,
       ch.AMOUNTBREASTFEEDING AS AmountBreastFeeding, c.PREGNANCYID AS PregnancyId, tr.DESCRIPTION AS TermReason,
       ch.CURRENTLYBREASTFED AS CurrentlyBreastfed, ch.BFVERIFIEDDATE AS BFVERIFIEDDATE,
       m.IDENTIFICATIONPROOF AS IdentificationProof, m.RESIDENCYPROOF AS ResidencyProof, pp.ACTDELIVDATE AS ACTDELIVDATE,
       h.HOMELESSVERIFIEDDATE AS HOMELESSVERIFIEDDATE, m.PENDINGPROOFBENEFITISSUED AS PendingProofBenefitIssued,
       (SELECT ic.PENDINGPROOF FROM INCOMECONTACT ic WHERE ic.STATEWICID = m.STATEWICID
        ORDER BY ic.SCREENDATE DESC LIMIT 1) AS PendingProof,
       h.HOMELESS AS Homeless, m.FOODPACKAGEIIIVERIFIEDDATE AS FoodPackageIIIVerifiedDate, m.VOCDOCUMENT AS VOCDOCUMENT
FROM MEMBER m
LEFT JOIN CERTCONTACT c ON c.CERTIFICATIONID = m.CERTIFICATIONID
LEFT JOIN CHILD ch ON ch.STATEWICID = m.STATEWICID
LEFT JOIN POSTPARTUM pp ON pp.POSTPARTUMID = c.POSTPARTUMID
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
LEFT JOIN REFERENCEDICTIONARY tr ON tr.CATEGORY = 'TERMREASON' AND tr.EXTERNALID = c.CERTTERMREASON;

-- ======== Breastfeeding inventory and counselor contacts (P10: 025 frmManageInventory, frmManageConsignedBreastpumps;
-- F9: 028 frmContact, frmContactHistory)
-- V_BREASTFEEDING_INVENTORY: 051 WIC/Inventory/Mapping/BFInventoryListItemMapping.vb (InventoryManager.GetBFInventoryList
-- by PRODUCTID and a serial-number prefix, GetAllBFInventoryListItems; frmManageInventory lists it, edits a tracked row
-- as one serial-numbered item and an untracked row as a stock level, consigns from it). In the product a view: one row
-- per item (INVENTORYITEM) of tracked inventory, quantity 1, with its serial number, status and inventory location, and
-- one row per untracked inventory (and per tracked inventory with no item yet) with QUANTITYINSTOCK as its quantity;
-- the product named as in V_PRODUCTS_CLINIC.
-- V_INVENTORYLOCATION_CLINIC: 051 WIC/Inventory/Mapping/InventoryLocationClinicItemMapping.vb
-- (InventoryManager.GetInventoryLocationClinicItems; frmManageConsignedBreastpumps fills its clinic list from it and
-- passes the chosen LocationId to GetConsignedBreastpumpItems). In the product a view: the inventory locations that are
-- clinics (INVENTORYLOCATION.LOCATIONISCLINIC = 'Y'), by the clinic's LOCATIONID as V_PRODUCTS_CLINIC keys them, with
-- the location's name.
CREATE VIEW V_INVENTORYLOCATION_CLINIC AS
SELECT il.LOCATIONID AS LOCATIONID, il.NAME AS DESCRIPTION
FROM INVENTORYLOCATION il
WHERE il.LOCATIONISCLINIC = 'Y';

-- V_CONSIGNED_BREASTPUMPS: 051 WIC/Inventory/Mapping/ConsignedBreastpumpItemMapping.vb
-- (InventoryManager.GetConsignedBreastpumpItems by LocationId, or by serial prefix, status, product and location;
-- frmManageConsignedBreastpumps lists the pumps at a clinic, loans one (SaveLoanBreastpumpLocation) or retires one
-- (RetireInventoryItem) by the row's InventoryItemId, InventoryId and InventoryLocationId). In the product a view: each
-- item of tracked inventory (INVENTORYITEM) that sits at an inventory location (INVENTORYLOCATION), with its product's
-- manufacturer, brand, type and subclass descriptions, the location's LOCATIONID and name, the item's status, its
-- description as a disposition (REFERENCEDICTIONARY INVITEMSTATUS), its status date, loaned-to location and the date it
-- was last consigned there (INVENTORYITEMHISTORY, status C).
-- V_BFContactTopics: 042 Mapping/Common.vb BFCounselorContactListItemMapping (BreastFeedingManager
-- .GetBFCounselorContactHistory by STATEWICID, and SaveBFCounselorContact reads the saved contact back through it by
-- BFCOUNSELORCONTACTID; 028 frmContactHistory shows "date counselor" per contact). In the product a view: each
-- counselor contact (BFCOUNSELORCONTACT) with its counselor's name ("Last, First M" of BFCOUNSELOR, as
-- V_BREASTPUMPISSUANCE names counselors).
CREATE VIEW V_BFContactTopics AS
SELECT c.BFCOUNSELORID AS BFCOUNSELORID, c.BFCOUNSELORCONTACTID AS BFCOUNSELORCONTACTID,
       RTRIM(COALESCE(bc.LASTNAME, '') || ', ' || COALESCE(bc.FIRSTNAME, '') || ' ' || COALESCE(bc.MIDDLEINITIAL, '')) AS CounselorName,
       c.REFERRED AS REFERRED, c.STATEWICID AS STATEWICID, c.CONTACTDATE AS CONTACTDATE, c.CREATEDTTM AS CREATEDTTM,
       c.ContactType AS ContactType
FROM BFCOUNSELORCONTACT c
LEFT JOIN BFCOUNSELOR bc ON bc.BFCOUNSELORID = c.BFCOUNSELORID;

-- V_ORDERREQUEST_DETAIL: 051 WIC/Inventory/Mapping/OrderRequestListItemMapping.vb (InventoryManager.GetOrderRequests by
-- order date range, supplier and a status other than cancelled "03"; 025 frmManageOrders lists the orders by it). In the
-- product a view: each order (ORDERREQUEST) with its supplier's name (EXTERNALVENDOR).
CREATE VIEW V_ORDERREQUEST_DETAIL AS
SELECT o.ORDERREQUESTID AS ORDERREQUESTID, o.EXTERNALVENDORID AS EXTERNALVENDORID, o.ORDERDATE AS ORDERDATE,
       v.NAME AS EXTERNALVENDORNAME, o.STATUS AS STATUS
FROM ORDERREQUEST o
LEFT JOIN EXTERNALVENDOR v ON v.EXTERNALVENDORID = o.EXTERNALVENDORID;

-- V_BP_INVENTORY_DETAIL, V_INVENTORY_DETAIL, V_INVENTORY_RECEIVED: 051 WIC/Inventory/Mapping BPInventoryReportListItemMapping,
-- InventoryReportListItemMapping, InventoryReceivedItemMapping (InventoryManager.GetBPInventoryReportListItems by clinic,
-- sub class use and type and transaction dates; GetInventoryInfo by sub class; 062 frmBreastpumpIssuanceReportDialog's
-- Breast Pump Inventory report). In the product views. V_BP_INVENTORY_DETAIL: the breast pumps' (PRODUCT.SUBCLASS 'P')
-- movements at a clinic, a row each: consigned to the clinic's inventory location (INVENTORYCONSIGNEDTRANS), issued to a
-- participant of the clinic (INVENTORYISSUED, the clinic as GetInventoryIssuedForProductClinic takes it, the member's),
-- loaned from it (INVENTORYITEMHISTORY status L). V_INVENTORY_RECEIVED: each receipt of an order item (ORDERITEMRECEIVED)
-- with its product. V_INVENTORY_DETAIL: each product with stock (INVENTORY): units ordered on orders not cancelled ('03')
-- and received, consigned to locations, and on hand (untracked: QUANTITYINSTOCK; tracked: the items neither consigned,
-- issued, loaned nor retired, as Manage Inventory adds them); the product named and described as in V_PRODUCTS.
CREATE VIEW V_INVENTORY_RECEIVED AS
SELECT oi.PRODUCTID AS ProductId, r.QUANTITY AS Quantity, r.RECEIVEDDATE AS RECEIVEDDATE
FROM ORDERITEMRECEIVED r
JOIN ORDERITEM oi ON oi.ORDERREQUESTID = r.ORDERREQUESTID AND oi.ORDERITEMID = r.ORDERITEMID;
CREATE VIEW V_INVENTORY_DETAIL AS
SELECT p.PRODUCTID AS ProductId, o.UnitsOrdered AS UnitsOrdered, o.UnitsReceived AS UnitsReceived,
       o.UnitsOrdered - o.UnitsReceived AS PendingReceipt,
       COALESCE((SELECT SUM(c.QUANTITY) FROM INVENTORYCONSIGNED c WHERE c.INVENTORYID = inv.INVENTORYID), 0) AS UnitsConsigned,
       CASE WHEN inv.ISTRACKED = 'Y'
            THEN (SELECT COUNT(*) FROM INVENTORYITEM it WHERE it.INVENTORYID = inv.INVENTORYID AND COALESCE(it.STATUS, '') NOT IN ('C', 'I', 'L', 'X'))
            ELSE COALESCE(inv.QUANTITYINSTOCK, 0) END AS UnitsOnHand,
       p.SUBCLASS AS SubClass, m.NAME AS ManufacturerName, b.DESCRIPTION AS Brand, t.DESCRIPTION AS BrandType,
       p.SUBCLASSUSE AS SubClassUseCode, p.SUBCLASSTYPE AS SubClassUseType,
       COALESCE(su.DESCRIPTION, p.SUBCLASSUSE) AS SubClassUseDescription, COALESCE(st.DESCRIPTION, p.SUBCLASSTYPE) AS SubClassTypeDescription
FROM INVENTORY inv
JOIN PRODUCT p ON p.PRODUCTID = inv.PRODUCTID
JOIN (SELECT p2.PRODUCTID AS PRODUCTID,
             COALESCE((SELECT SUM(oi.QUANTITY) FROM ORDERITEM oi JOIN ORDERREQUEST o ON o.ORDERREQUESTID = oi.ORDERREQUESTID
                       WHERE oi.PRODUCTID = p2.PRODUCTID AND COALESCE(o.STATUS, '') <> '03'), 0) AS UnitsOrdered,
             COALESCE((SELECT SUM(r.Quantity) FROM V_INVENTORY_RECEIVED r WHERE r.ProductId = p2.PRODUCTID), 0) AS UnitsReceived
      FROM PRODUCT p2) o ON o.PRODUCTID = p.PRODUCTID
LEFT JOIN MANUFACTURER m ON m.MANUFACTURERID = p.MANUFACTURERID
LEFT JOIN MANUFACTURERBRAND b ON b.MANUFACTURERBRANDID = p.MANUFACTURERBRANDID
LEFT JOIN MANUFACTURERBRANDTYPE t ON t.MANUFACTURERBRANDTYPEID = p.MANUFACTURERBRANDTYPEID
LEFT JOIN REFERENCEDICTIONARY su ON su.CATEGORY = 'INVPDCTSUBCLASSUSE' AND su.EXTERNALID = p.SUBCLASSUSE
LEFT JOIN REFERENCEDICTIONARY st ON st.CATEGORY = 'INVPDCTSUBCLASSTYPE' AND st.EXTERNALID = p.SUBCLASSTYPE;
CREATE VIEW V_BP_INVENTORY_DETAIL AS
SELECT p.PRODUCTID AS ProductID, x.AGENCYID AS AgencyID, ag.NAME AS Name, x.SERVICESITEID AS ServiceSiteId,
       ss.SERVICESITENAME AS ServiceSiteName, m.NAME AS ManufacturerName, b.DESCRIPTION AS Brand, t.DESCRIPTION AS BrandType,
       p.SUBCLASSUSE AS SubClassUseCode, COALESCE(su.DESCRIPTION, p.SUBCLASSUSE) AS SubClassUseDescription,
       p.SUBCLASSTYPE AS SubClassUseType, COALESCE(st.DESCRIPTION, p.SUBCLASSTYPE) AS SubClassTypeDescription,
       x.TransactionDate AS TransactionDate, x.UnitsConsigned AS UnitsConsigned, x.UnitsIssued AS UnitsIssued,
       x.UnitsLoaned AS UnitsLoaned
FROM (SELECT ct.INVENTORYID AS INVENTORYID, l.AgencyID AS AGENCYID, l.ServiceSiteID AS SERVICESITEID,
             ct.CONSIGNEDDTTM AS TransactionDate, ct.QUANTITY AS UnitsConsigned, 0 AS UnitsIssued, 0 AS UnitsLoaned
      FROM INVENTORYCONSIGNEDTRANS ct
      JOIN INVENTORYLOCATION il ON il.INVENTORYLOCATIONID = ct.INVENTORYLOCATIONID
      JOIN LOCATION l ON l.LocationID = il.LOCATIONID
      UNION ALL
      SELECT ii.INVENTORYID, mb.AGENCYID, mb.SERVICESITEID, ii.ISSUEDDATE, 0, COALESCE(ii.QUANTITY, 1), 0
      FROM INVENTORYISSUED ii
      JOIN CUSTOMER cu ON cu.CUSTOMERID = ii.CUSTOMERID
      JOIN MEMBER mb ON mb.STATEWICID = cu.STATEWICID
      UNION ALL
      SELECT h.INVENTORYID, l.AgencyID, l.ServiceSiteID, h.STATUSDATE, 0, 0, 1
      FROM INVENTORYITEMHISTORY h
      JOIN INVENTORYLOCATION il ON il.INVENTORYLOCATIONID = h.INVENTORYLOCATIONID
      JOIN LOCATION l ON l.LocationID = il.LOCATIONID
      WHERE h.STATUS = 'L') x
JOIN INVENTORY inv ON inv.INVENTORYID = x.INVENTORYID
JOIN PRODUCT p ON p.PRODUCTID = inv.PRODUCTID AND p.SUBCLASS = 'P'
LEFT JOIN AGENCY ag ON ag.AGENCYID = x.AGENCYID
LEFT JOIN SERVICESITE ss ON ss.AGENCYID = x.AGENCYID AND ss.SERVICESITEID = x.SERVICESITEID
LEFT JOIN MANUFACTURER m ON m.MANUFACTURERID = p.MANUFACTURERID
LEFT JOIN MANUFACTURERBRAND b ON b.MANUFACTURERBRANDID = p.MANUFACTURERBRANDID
LEFT JOIN MANUFACTURERBRANDTYPE t ON t.MANUFACTURERBRANDTYPEID = p.MANUFACTURERBRANDTYPEID
LEFT JOIN REFERENCEDICTIONARY su ON su.CATEGORY = 'INVPDCTSUBCLASSUSE' AND su.EXTERNALID = p.SUBCLASSUSE
LEFT JOIN REFERENCEDICTIONARY st ON st.CATEGORY = 'INVPDCTSUBCLASSTYPE' AND st.EXTERNALID = p.SUBCLASSTYPE;

-- V_Inventory_Issued, V_INVENTORY_ISSUED_NON_TRACKED_ITEMS, V_INVENTORY_RETURNED_TO_MANUFACTURER,
-- V_SO_BREASTPUMPS_LOANED_LOCATIONS: 042 Mapping/Common.vb (BreastpumpIssueListItemMapping, BFSupplyIssueListItemMapping),
-- BreastpumpIssueToBFCounselorsListItemMapping, BreastpumpReturnedToManufacturerListItemMapping,
-- BreastpumpLoanedLocationMapping (BreastFeedingManager.GetBreastpumpIssueListItems by agency and site, sub class use and
-- type, issue dates, a StateWicId; GetBFSupplyIssueListItems by site and issue dates;
-- GetBreastpumpIssueToBFCounselorsListItems with a BFCounselorId; GetBreastpumpReturnedToManufacturerListItems by class,
-- sub class, use, type, return dates, site; GetBreastpumpLoanedLocations by site: the state office's breast pump
-- reports). In the product views. Each issue of an item (INVENTORYISSUED) of tracked (V_Inventory_Issued, the serial
-- number of INVENTORYITEM) or untracked inventory (V_INVENTORY_ISSUED_NON_TRACKED_ITEMS), with its product named as in
-- V_BP_INVENTORY_DETAIL, the customer it went to (CUSTOMER: a participant, MEMBER and HOUSEHOLD; an outreach woman,
-- NonWicWoman; a counselor, BFCOUNSELOR), and the clinic: the participant's, else the one of the item's inventory
-- location (INVENTORYLOCATION, LOCATION); the return reason is its INVRETURNRSN description. Returned to the manufacturer:
-- the issues returned with a returned item (INVENTORYISSUED.RETURNEDITEMID, INVENTORYRETURNEDITEM: its date and notes).
-- Loaned to locations: each item (INVENTORYITEM) on loan (status L) from its inventory location, since its status date.
CREATE VIEW V_Inventory_Issued AS
SELECT it.SERIALNBR AS SerialNbr, ii.RETURNEDDATE AS ReturnedDate, COALESCE(rr.DESCRIPTION, ii.RETURNEDREASONCD) AS ReturnedReason,
       ii.ISSUEDDATE AS IssuedDate, ii.CUSTOMERID AS CustomerId, bc.FIRSTNAME AS BFCounselorFirstName,
       bc.LASTNAME AS BFCounselorLastName, bc.MIDDLEINITIAL AS BFCounselorMI,
       COALESCE(mb.AGENCYID, l.AgencyID) AS AgencyId, ag.NAME AS AgencyName,
       COALESCE(mb.SERVICESITEID, l.ServiceSiteID) AS ServiceSiteId, ss.SERVICESITENAME AS ServiceSiteName,
       p.CLASS AS Class, p.SUBCLASS AS SubClass, m.NAME AS ManufacturerName, b.DESCRIPTION AS Brand, t.DESCRIPTION AS BrandType,
       p.MANUFACTURERBRANDTYPEID AS ManufacturerBrandTypeId, ii.QUANTITY AS Quantity, p.SUBCLASSUSE AS SubClassUse,
       p.SUBCLASSTYPE AS SubClassType, NULL AS ActDelivDate, COALESCE(h.MAILADDRESS, w.MailAddress) AS HouseholdAddress,
       COALESCE(h.MAILCITY, w.MailCity) AS HouseholdCity, COALESCE(h.MAILSTATE, w.MailState) AS HouseholdState,
       COALESCE(h.MAILZIP, w.MailZip) AS HouseholdZip, COALESCE(h.TELEPHONE1, w.Telephone1) AS Telephone,
       cu.STATEWICID AS StateWicId, COALESCE(mb.FIRSTNAME, w.FirstName) AS FirstName,
       COALESCE(mb.LASTNAME, w.LastName) AS LastName, COALESCE(mb.MIDDLEINITIAL, w.MiddleInitial) AS MiddleInitial,
       cu.NONWICWOMANID AS NonWicWomanID, cu.BFCOUNSELORID AS BFCounselorId
FROM INVENTORYISSUED ii
JOIN INVENTORY inv ON inv.INVENTORYID = ii.INVENTORYID AND inv.ISTRACKED = 'Y'
JOIN PRODUCT p ON p.PRODUCTID = inv.PRODUCTID
LEFT JOIN INVENTORYITEM it ON it.INVENTORYITEMID = ii.INVENTORYITEMID
LEFT JOIN INVENTORYLOCATION il ON il.INVENTORYLOCATIONID = it.INVENTORYLOCATIONID
LEFT JOIN LOCATION l ON l.LocationID = il.LOCATIONID
LEFT JOIN CUSTOMER cu ON cu.CUSTOMERID = ii.CUSTOMERID
LEFT JOIN MEMBER mb ON mb.STATEWICID = cu.STATEWICID
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = mb.HOUSEHOLDID
LEFT JOIN NonWicWoman w ON w.NonWicWomanId = cu.NONWICWOMANID
LEFT JOIN BFCOUNSELOR bc ON bc.BFCOUNSELORID = cu.BFCOUNSELORID
LEFT JOIN AGENCY ag ON ag.AGENCYID = COALESCE(mb.AGENCYID, l.AgencyID)
LEFT JOIN SERVICESITE ss ON ss.AGENCYID = COALESCE(mb.AGENCYID, l.AgencyID) AND ss.SERVICESITEID = COALESCE(mb.SERVICESITEID, l.ServiceSiteID)
LEFT JOIN MANUFACTURER m ON m.MANUFACTURERID = p.MANUFACTURERID
LEFT JOIN MANUFACTURERBRAND b ON b.MANUFACTURERBRANDID = p.MANUFACTURERBRANDID
LEFT JOIN MANUFACTURERBRANDTYPE t ON t.MANUFACTURERBRANDTYPEID = p.MANUFACTURERBRANDTYPEID
LEFT JOIN REFERENCEDICTIONARY rr ON rr.CATEGORY = 'INVRETURNRSN' AND rr.EXTERNALID = ii.RETURNEDREASONCD;
CREATE VIEW V_INVENTORY_ISSUED_NON_TRACKED_ITEMS AS
SELECT cu.STATEWICID AS StateWicId, ii.ISSUEDDATE AS IssuedDate, ii.CUSTOMERID AS CustomerId,
       COALESCE(mb.FIRSTNAME, w.FirstName) AS FirstName, COALESCE(mb.LASTNAME, w.LastName) AS LastName,
       COALESCE(mb.MIDDLEINITIAL, w.MiddleInitial) AS MiddleInitial, mb.AGENCYID AS AgencyId, ag.NAME AS AgencyName,
       mb.SERVICESITEID AS ServiceSiteId, ss.SERVICESITENAME AS ServiceSiteName, p.CLASS AS Class, p.SUBCLASS AS SubClass,
       m.NAME AS ManufacturerName, b.DESCRIPTION AS Brand, t.DESCRIPTION AS BrandType,
       p.MANUFACTURERBRANDTYPEID AS ManufacturerBrandTypeId, p.SUBCLASSUSE AS SubClassUse, p.SUBCLASSTYPE AS SubClassType,
       ii.QUANTITY AS Quantity
FROM INVENTORYISSUED ii
JOIN INVENTORY inv ON inv.INVENTORYID = ii.INVENTORYID AND COALESCE(inv.ISTRACKED, 'N') <> 'Y'
JOIN PRODUCT p ON p.PRODUCTID = inv.PRODUCTID
LEFT JOIN CUSTOMER cu ON cu.CUSTOMERID = ii.CUSTOMERID
LEFT JOIN MEMBER mb ON mb.STATEWICID = cu.STATEWICID
LEFT JOIN NonWicWoman w ON w.NonWicWomanId = cu.NONWICWOMANID
LEFT JOIN AGENCY ag ON ag.AGENCYID = mb.AGENCYID
LEFT JOIN SERVICESITE ss ON ss.AGENCYID = mb.AGENCYID AND ss.SERVICESITEID = mb.SERVICESITEID
LEFT JOIN MANUFACTURER m ON m.MANUFACTURERID = p.MANUFACTURERID
LEFT JOIN MANUFACTURERBRAND b ON b.MANUFACTURERBRANDID = p.MANUFACTURERBRANDID
LEFT JOIN MANUFACTURERBRANDTYPE t ON t.MANUFACTURERBRANDTYPEID = p.MANUFACTURERBRANDTYPEID;
CREATE VIEW V_INVENTORY_RETURNED_TO_MANUFACTURER AS
SELECT r.RETURNEDDATE AS RETURNEDTOMANUFACTURERDATE, i.ReturnedReason AS ReturnedReason, r.NOTES AS Notes,
       i.StateWicId AS StateWicId, i.FirstName AS FirstName, i.LastName AS LastName, i.MiddleInitial AS MiddleInitial,
       i.AgencyId AS AgencyId, i.AgencyName AS AgencyName, i.ServiceSiteId AS ServiceSiteId, i.ServiceSiteName AS ServiceSiteName,
       i.Class AS Class, i.SubClass AS SubClass, i.ManufacturerName AS ManufacturerName, i.Brand AS Brand, i.BrandType AS BrandType,
       i.ManufacturerBrandTypeId AS ManufacturerBrandTypeId, i.SubClassUse AS SubClassUse, i.SubClassType AS SubClassType,
       COALESCE(su.DESCRIPTION, i.SubClassUse) AS SubClassUseDescription, COALESCE(st.DESCRIPTION, i.SubClassType) AS SubClassTypeDescription
FROM INVENTORYISSUED ii
JOIN INVENTORYRETURNEDITEM r ON r.INVENTORYRETURNEDITEMID = ii.RETURNEDITEMID
JOIN V_Inventory_Issued i ON i.CustomerId = ii.CUSTOMERID AND i.IssuedDate = ii.ISSUEDDATE AND i.SerialNbr IS r.SERIALNBR
LEFT JOIN REFERENCEDICTIONARY su ON su.CATEGORY = 'INVPDCTSUBCLASSUSE' AND su.EXTERNALID = i.SubClassUse
LEFT JOIN REFERENCEDICTIONARY st ON st.CATEGORY = 'INVPDCTSUBCLASSTYPE' AND st.EXTERNALID = i.SubClassType;
CREATE VIEW V_SO_BREASTPUMPS_LOANED_LOCATIONS AS
SELECT l.AgencyID AS AgencyId, ag.NAME AS AgencyName, l.ServiceSiteID AS Servicesiteid, it.STATUSDATE AS LoanedDate,
       it.LOANEDLOCATION AS Name, it.SERIALNBR AS PumpId, p.CLASS AS Class, p.SUBCLASS AS SubClass, m.NAME AS ManufacturerName,
       b.DESCRIPTION AS Brand, t.DESCRIPTION AS BrandType, p.SUBCLASSUSE AS SubClassUse, ss.SERVICESITENAME AS ServiceSiteName,
       p.SUBCLASSTYPE AS SubClassType
FROM INVENTORYITEM it
JOIN INVENTORY inv ON inv.INVENTORYID = it.INVENTORYID
JOIN PRODUCT p ON p.PRODUCTID = inv.PRODUCTID
JOIN INVENTORYLOCATION il ON il.INVENTORYLOCATIONID = it.INVENTORYLOCATIONID
JOIN LOCATION l ON l.LocationID = il.LOCATIONID
LEFT JOIN AGENCY ag ON ag.AGENCYID = l.AgencyID
LEFT JOIN SERVICESITE ss ON ss.AGENCYID = l.AgencyID AND ss.SERVICESITEID = l.ServiceSiteID
LEFT JOIN MANUFACTURER m ON m.MANUFACTURERID = p.MANUFACTURERID
LEFT JOIN MANUFACTURERBRAND b ON b.MANUFACTURERBRANDID = p.MANUFACTURERBRANDID
LEFT JOIN MANUFACTURERBRANDTYPE t ON t.MANUFACTURERBRANDTYPEID = p.MANUFACTURERBRANDTYPEID
WHERE it.STATUS = 'L';

-- P6 waiting list (062 frmWaitingListManager; 055 ParticipantManager.GetWaitingListItems / GetWaitingListActivationListItems):
-- the two views the product has, replacing their stand-in tables. An entry is on the list while its REASONREMOVED is
-- empty (SaveWaitingList with a reason keeps the row, marked); activating deletes the row (DeleteWaitingList).
CREATE VIEW V_WaitingListItems AS
SELECT m.SERVICESITEID, m.AGENCYID, wl.STATEWICID,
       RTRIM(COALESCE(m.LASTNAME, '') || ', ' || COALESCE(m.FIRSTNAME, '') || ' ' || COALESCE(m.MIDDLEINITIAL, '')) AS PARTICIPANTNAME,
       m.WICSTATUS,
       CASE WHEN EXISTS (SELECT 1 FROM APPOINTMENT a WHERE a.STATEWICID = wl.STATEWICID
                         AND a.APPOINTMENTDATE >= date('now', 'localtime')) THEN 'Y' ELSE 'N' END AS APPTSCHEDULEDFLAG,
       h.TELEPHONE1, wl.CALLPLACED, wl.LETTERSENT, wl.PRIORITY, m.DATEOFBIRTH,
       CASE WHEN EXISTS (SELECT 1 FROM CERTCONTACT c WHERE c.STATEWICID = wl.STATEWICID) THEN 'Y' ELSE 'N' END AS HASCOMPLETEDCERTIFICATIONATTEMPT,
       COALESCE(m.REINSTATENOTICEQUEUED, 'N') AS ISACTIVATIONNOTICEQUEUED,
       wl.ADDEDDATE AS WAITINGLISTDATE, COALESCE(wl.APPLICATIONDATE, m.APPLICATIONDATE) AS APPLICATIONDATE
FROM WAITINGLIST wl
JOIN MEMBER m ON m.STATEWICID = wl.STATEWICID
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
WHERE wl.REASONREMOVED IS NULL OR wl.REASONREMOVED = '';

-- Activation notices: members taken off the waiting list by activation (DeleteWaitingList sets WAITLISTENDDATE and
-- the queued flag REINSTATENOTICEQUEUED), with the household's and the member's agency's mailing details.
CREATE VIEW V_WAITINGLISTACTIVATIONNOTICELISTITEMS AS
SELECT m.STATEWICID, m.FIRSTNAME, m.MIDDLEINITIAL, COALESCE(h.MAILADDRESS, h.ADDRESS) AS HOUSEHOLDADDRESS, m.LASTNAME,
       h.MAILCITY AS HOUSEHOLDCITY, COALESCE(h.MAILSTATE, h.STATECD) AS HOUSEHOLDSTATE, ag.NAME,
       COALESCE(h.MAILZIP, h.ZIPCODE) AS HOUSEHOLDZIP, ag.ADDRESS AS AGENCYADDRESS, ag.CITY AS AGENCYCITY,
       ag.TELEPHONE AS AGENCYTELEPHONE, ag.ZIPCODE AS AGENCYZIP, m.WAITLISTENDDATE,
       COALESCE(m.REINSTATENOTICEQUEUED, 'N') AS ISACTIVATIONNOTICEQUEUED, h.LANGUAGEPREFERENCE AS HOUSEHOLDLANGUAGEPREFERENCE
FROM MEMBER m
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID
LEFT JOIN AGENCY ag ON ag.AGENCYID = m.AGENCYID
WHERE m.WAITLISTENDDATE IS NOT NULL;

-- ======== ParticipantFolder correcting issued benefits (F6: 009 frmIdentifyChecks / frmConfirmChecks)
-- V_FOODINSTRUMENTS: 050 Mapping/FoodInstrumentListItemMapping.vb (FoodInstrumentsManager.GetFisByLastUseDate, which
-- 009 frmIdentifyChecks lists a household's benefits from to void or mark lost/stolen, and frmConfirmChecks reads
-- again per member). In the product a view: one row per food instrument (FOODINSTRUMENT) with its set's dates,
-- issuing agency and clinic (FOODINSTRUMENTSET), the member's household and name (MEMBER), and the instrument's
-- serial number, delivery type and void / stolen / lost / paid dates.
CREATE VIEW V_FOODINSTRUMENTS AS
SELECT s.FOODINSTRUMENTSETID AS FoodInstrumentSetId, f.FOODINSTRUMENTID AS FOODINSTRUMENTID, s.STATEWICID AS STATEWICID,
       m.HOUSEHOLDID AS HouseholdId, f.SERIALNO AS SERIALNO, s.FIRSTUSEDATE AS FIRSTUSEDATE, s.LASTUSEDATE AS LASTUSEDATE,
       s.ISSUEDDATE AS ISSUEDDATE, m.FIRSTNAME AS FirstName, m.MIDDLEINITIAL AS MiddleInitial, m.LASTNAME AS LastName,
       f.VOIDEDDATE AS VoidedDate, f.REPORTEDSTOLENDATE AS ReportedStolenDate, f.REPORTEDLOSTDATE AS ReportedLostDate,
       f.PAIDDATE AS PaidDate, f.DELIVERYSYSTEMTYPE AS DELIVERYSYSTEMTYPE, s.AGENCYID AS AGENCYID,
       s.SERVICESITEID AS SERVICESITEID
FROM FOODINSTRUMENT f
JOIN FOODINSTRUMENTSET s ON s.FOODINSTRUMENTSETID = f.FOODINSTRUMENTSETID
LEFT JOIN MEMBER m ON m.STATEWICID = s.STATEWICID;

-- V_BREASTFEEDING_INVENTORY (the breastfeeding equipment stock, 025 frmManageInventory) and V_CONSIGNED_BREASTPUMPS
-- (the pumps consigned to clinics, 025 frmManageConsignedBreastpumps), in the product views: their mappings
-- (BFInventoryListItemMapping, ConsignedBreastpumpItemMapping) read ISTRACKED as a bit, so the views give it as
-- CAST(... AS bit) from INVENTORY.ISTRACKED 'Y'/'N'.
CREATE VIEW V_BREASTFEEDING_INVENTORY AS
SELECT p.PRODUCTID AS ProductId,
       TRIM(COALESCE(m.NAME, '') || ' ' || COALESCE(b.DESCRIPTION, '') || ' ' || COALESCE(t.DESCRIPTION, '')) AS PRODUCTNAME,
       p.SUBCLASS AS SubClass, COALESCE(su.DESCRIPTION, p.SUBCLASSUSE) AS SUBCLASSUSE,
       COALESCE(st.DESCRIPTION, p.SUBCLASSTYPE) AS SUBCLASSTYPE,
       COALESCE(it.INVENTORYITEMID, 0) AS INVENTORYITEMID, inv.INVENTORYID AS INVENTORYID, it.SERIALNBR AS SERIALNBR,
       CAST(CASE WHEN inv.ISTRACKED = 'Y' THEN 1 ELSE 0 END AS bit) AS ISTRACKED,
       CASE WHEN it.INVENTORYITEMID IS NULL THEN COALESCE(inv.QUANTITYINSTOCK, 0) ELSE 1 END AS QUANTITY,
       it.STATUS AS STATUS, COALESCE(it.INVENTORYLOCATIONID, 0) AS INVENTORYLOCATIONID
FROM INVENTORY inv
JOIN PRODUCT p ON p.PRODUCTID = inv.PRODUCTID
LEFT JOIN INVENTORYITEM it ON it.INVENTORYID = inv.INVENTORYID AND inv.ISTRACKED = 'Y'
LEFT JOIN MANUFACTURER m ON m.MANUFACTURERID = p.MANUFACTURERID
LEFT JOIN MANUFACTURERBRAND b ON b.MANUFACTURERBRANDID = p.MANUFACTURERBRANDID
LEFT JOIN MANUFACTURERBRANDTYPE t ON t.MANUFACTURERBRANDTYPEID = p.MANUFACTURERBRANDTYPEID
LEFT JOIN REFERENCEDICTIONARY su ON su.CATEGORY = 'INVPDCTSUBCLASSUSE' AND su.EXTERNALID = p.SUBCLASSUSE
LEFT JOIN REFERENCEDICTIONARY st ON st.CATEGORY = 'INVPDCTSUBCLASSTYPE' AND st.EXTERNALID = p.SUBCLASSTYPE;
CREATE VIEW V_CONSIGNED_BREASTPUMPS AS
SELECT m.NAME AS MANUFACTURERNAME, b.DESCRIPTION AS MANUFACTURERBRAND, t.DESCRIPTION AS MANUFACTURERBRANDTYPE,
       COALESCE(su.DESCRIPTION, p.SUBCLASSUSE) AS SUBCLASSUSE, COALESCE(st.DESCRIPTION, p.SUBCLASSTYPE) AS SUBCLASSTYPE,
       il.LOCATIONID AS LOCATIONID, it.SERIALNBR AS SERIALNUMBER, it.STATUS AS STATUS, it.STATUSDATE AS STATUSDATE,
       il.NAME AS LOCATIONNAME, p.PRODUCTID AS PRODUCTID, COALESCE(ds.DESCRIPTION, it.STATUS) AS DISPOSITION,
       it.INVENTORYITEMID AS INVENTORYITEMID, it.INVENTORYID AS INVENTORYID, it.INVENTORYLOCATIONID AS INVENTORYLOCATIONID,
       CAST(CASE WHEN inv.ISTRACKED = 'Y' THEN 1 ELSE 0 END AS bit) AS ISTRACKED,
       (SELECT MAX(h.STATUSDATE) FROM INVENTORYITEMHISTORY h
         WHERE h.INVENTORYITEMID = it.INVENTORYITEMID AND h.STATUS = 'C') AS CONSIGNEDDATE,
       it.LOANEDLOCATION AS LOANEDLOCATION,
       TRIM(COALESCE(m.NAME, '') || ' ' || COALESCE(b.DESCRIPTION, '') || ' ' || COALESCE(t.DESCRIPTION, '')) AS PRODUCTDESCRIPTION
FROM INVENTORYITEM it
JOIN INVENTORY inv ON inv.INVENTORYID = it.INVENTORYID
JOIN INVENTORYLOCATION il ON il.INVENTORYLOCATIONID = it.INVENTORYLOCATIONID
LEFT JOIN PRODUCT p ON p.PRODUCTID = inv.PRODUCTID
LEFT JOIN MANUFACTURER m ON m.MANUFACTURERID = p.MANUFACTURERID
LEFT JOIN MANUFACTURERBRAND b ON b.MANUFACTURERBRANDID = p.MANUFACTURERBRANDID
LEFT JOIN MANUFACTURERBRANDTYPE t ON t.MANUFACTURERBRANDTYPEID = p.MANUFACTURERBRANDTYPEID
LEFT JOIN REFERENCEDICTIONARY su ON su.CATEGORY = 'INVPDCTSUBCLASSUSE' AND su.EXTERNALID = p.SUBCLASSUSE
LEFT JOIN REFERENCEDICTIONARY st ON st.CATEGORY = 'INVPDCTSUBCLASSTYPE' AND st.EXTERNALID = p.SUBCLASSTYPE
LEFT JOIN REFERENCEDICTIONARY ds ON ds.CATEGORY = 'INVITEMSTATUS' AND ds.EXTERNALID = it.STATUS;

-- V_MULTIUSE_BREASTPUMP_DETAIL_LIST as the view it is in the product (it was an empty table): 051 WIC/Inventory/Mapping/MultiuseBreastpumpDetailListItemMapping.vb
-- (InventoryManager.GetMultipleUseBreastpumpDetailListItems: 025 Breastfeeding Inventory Reports > Multiple-use Breast
-- Pump Detail Listing). In the product a view: each tracked item (INVENTORYITEM) of a multi-user breast pump (PRODUCT
-- sub class P, sub class use M) with the clinic and agency of the location it sits at (INVENTORYLOCATION, LOCATION,
-- SERVICESITE, AGENCY), its manufacturer, brand and type, its sub class use and type and its status with their
-- dictionary descriptions (INVPDCTSUBCLASSUSE, INVPDCTSUBCLASSTYPE, INVITEMSTATUS; the code where there is none).
CREATE VIEW V_MULTIUSE_BREASTPUMP_DETAIL_LIST AS
SELECT l.ServiceSiteID AS ServiceSiteId, ss.SERVICESITENAME AS ServiceSiteName, l.AgencyID AS AgencyId, a.NAME AS AgencyName,
       it.SERIALNBR AS BreastPumpId, m.NAME AS ManufacturerName, b.DESCRIPTION AS Brand, t.DESCRIPTION AS BrandType,
       COALESCE(su.DESCRIPTION, p.SUBCLASSUSE) AS SubClassUse, COALESCE(st.DESCRIPTION, p.SUBCLASSTYPE) AS SubClassType,
       it.STATUS AS Status, COALESCE(ds.DESCRIPTION, it.STATUS) AS InventoryStatus
FROM INVENTORYITEM it
JOIN INVENTORY inv ON inv.INVENTORYID = it.INVENTORYID
JOIN PRODUCT p ON p.PRODUCTID = inv.PRODUCTID AND p.SUBCLASS = 'P' AND p.SUBCLASSUSE = 'M'
LEFT JOIN INVENTORYLOCATION il ON il.INVENTORYLOCATIONID = it.INVENTORYLOCATIONID
LEFT JOIN LOCATION l ON l.LocationID = il.LOCATIONID
LEFT JOIN SERVICESITE ss ON ss.AGENCYID = l.AgencyID AND ss.SERVICESITEID = l.ServiceSiteID
LEFT JOIN AGENCY a ON a.AGENCYID = l.AgencyID
LEFT JOIN MANUFACTURER m ON m.MANUFACTURERID = p.MANUFACTURERID
LEFT JOIN MANUFACTURERBRAND b ON b.MANUFACTURERBRANDID = p.MANUFACTURERBRANDID
LEFT JOIN MANUFACTURERBRANDTYPE t ON t.MANUFACTURERBRANDTYPEID = p.MANUFACTURERBRANDTYPEID
LEFT JOIN REFERENCEDICTIONARY su ON su.CATEGORY = 'INVPDCTSUBCLASSUSE' AND su.EXTERNALID = p.SUBCLASSUSE
LEFT JOIN REFERENCEDICTIONARY st ON st.CATEGORY = 'INVPDCTSUBCLASSTYPE' AND st.EXTERNALID = p.SUBCLASSTYPE
LEFT JOIN REFERENCEDICTIONARY ds ON ds.CATEGORY = 'INVITEMSTATUS' AND ds.EXTERNALID = it.STATUS;

-- V_ORDERITEM_DETAILS as the view it is in the product (it was an empty table): 051
-- WIC/Inventory/Mapping/OrderItemReportListItemMapping.vb (InventoryManager's order form data by OrderNumber: 025 Manage
-- Orders > Print Order, the order form's lines). Each item of an order (ORDERITEM) with its packaging's quantity
-- (ORDERPACKAGING), the quantity ordered and estimated cost of each, its product's manufacturer, brand and type, and its
-- sub class use and type with their dictionary descriptions (INVPDCTSUBCLASSUSE, INVPDCTSUBCLASSTYPE).
CREATE VIEW V_ORDERITEM_DETAILS AS
SELECT oi.ORDERREQUESTID AS OrderNumber, op.PACKAGEQUANTITY AS OrderPackagingQty, oi.QUANTITY AS LineItemQtyOrdered,
       oi.ESTIMATEDCOSTEACH AS EstimatedCostEach, m.NAME AS ManufacturerName, b.DESCRIPTION AS Brand, t.DESCRIPTION AS BrandType,
       p.SUBCLASSUSE AS SubClassUseCode, su.DESCRIPTION AS SubClassUseDescription, p.SUBCLASSTYPE AS SubClassUseType,
       st.DESCRIPTION AS SubClassTypeDescription
FROM ORDERITEM oi
LEFT JOIN ORDERPACKAGING op ON op.PRODUCTID = oi.PRODUCTID AND op.PACKAGING = oi.PACKAGING
LEFT JOIN PRODUCT p ON p.PRODUCTID = oi.PRODUCTID
LEFT JOIN MANUFACTURER m ON m.MANUFACTURERID = p.MANUFACTURERID
LEFT JOIN MANUFACTURERBRAND b ON b.MANUFACTURERBRANDID = p.MANUFACTURERBRANDID
LEFT JOIN MANUFACTURERBRANDTYPE t ON t.MANUFACTURERBRANDTYPEID = p.MANUFACTURERBRANDTYPEID
LEFT JOIN REFERENCEDICTIONARY su ON su.CATEGORY = 'INVPDCTSUBCLASSUSE' AND su.EXTERNALID = p.SUBCLASSUSE
LEFT JOIN REFERENCEDICTIONARY st ON st.CATEGORY = 'INVPDCTSUBCLASSTYPE' AND st.EXTERNALID = p.SUBCLASSTYPE;

-- V_BREASTPUMP_PENDING_RECEIPTS as the view it is in the product (it was an empty table): 051
-- WIC/Inventory/Mapping/BreastPumpPendingReceiptsListItemMapping.vb (InventoryManager.GetBreastPumpPendingReceiptsListItems
-- by SubClassUseCode: 025 Breastfeeding Inventory Reports > Multiple-use / Single-use Breast Pumps Pending Receipt). Each
-- item of a breast pump (PRODUCT sub class P) on an order not cancelled (ORDERREQUEST) of which fewer packages were
-- received (ORDERITEMRECEIVED, as frmMarkItemRecieved counts them) than ordered, with its packaging's quantity
-- (ORDERPACKAGING), its product's names and its sub class use and type with their dictionary descriptions.
CREATE VIEW V_BREASTPUMP_PENDING_RECEIPTS AS
SELECT m.NAME AS ManufacturerName, b.DESCRIPTION AS Brand, t.DESCRIPTION AS BrandType, p.SUBCLASSUSE AS SubClassUseCode,
       p.SUBCLASSTYPE AS SubClassUseType, su.DESCRIPTION AS SubClassUseDescription, st.DESCRIPTION AS SubClassTypeDescription,
       o.ORDERREQUESTID AS ORDERNUMBER, o.ORDERDATE AS ORDERDATE, op.PACKAGEQUANTITY AS ORDERPACKAGINGQTY,
       oi.QUANTITY AS LINEITEMQTYORDERED,
       (SELECT IFNULL(SUM(r.QUANTITY), 0) FROM ORDERITEMRECEIVED r WHERE r.ORDERREQUESTID = oi.ORDERREQUESTID AND r.ORDERITEMID = oi.ORDERITEMID) AS LINEITEMQTYRECEIVED
FROM ORDERITEM oi
JOIN ORDERREQUEST o ON o.ORDERREQUESTID = oi.ORDERREQUESTID AND o.CANCELDATE IS NULL
JOIN PRODUCT p ON p.PRODUCTID = oi.PRODUCTID AND p.SUBCLASS = 'P'
LEFT JOIN ORDERPACKAGING op ON op.PRODUCTID = oi.PRODUCTID AND op.PACKAGING = oi.PACKAGING
LEFT JOIN MANUFACTURER m ON m.MANUFACTURERID = p.MANUFACTURERID
LEFT JOIN MANUFACTURERBRAND b ON b.MANUFACTURERBRANDID = p.MANUFACTURERBRANDID
LEFT JOIN MANUFACTURERBRANDTYPE t ON t.MANUFACTURERBRANDTYPEID = p.MANUFACTURERBRANDTYPEID
LEFT JOIN REFERENCEDICTIONARY su ON su.CATEGORY = 'INVPDCTSUBCLASSUSE' AND su.EXTERNALID = p.SUBCLASSUSE
LEFT JOIN REFERENCEDICTIONARY st ON st.CATEGORY = 'INVPDCTSUBCLASSTYPE' AND st.EXTERNALID = p.SUBCLASSTYPE
WHERE (SELECT IFNULL(SUM(r.QUANTITY), 0) FROM ORDERITEMRECEIVED r WHERE r.ORDERREQUESTID = oi.ORDERREQUESTID AND r.ORDERITEMID = oi.ORDERITEMID) < oi.QUANTITY;

-- V_XFER_HISTORY as the view it is in the product (it replaces the empty table above, which no transfer filled):
-- 030 frmXferHistory → ParticipantSearch.GetXferHistory (Mapping/XferHistoryListItemMapping.vb). One row a
-- TRANSFERHISTORY row (written by ParticipantManager.XferParticipant) with the member's name; From/To are the
-- agency and clinic ("010/011", the report's FromAgSS/ToAgSS), the staff the user who recorded the transfer.
CREATE VIEW V_XFER_HISTORY AS
SELECT t.STATEWICID AS STATEWICID, m.FIRSTNAME AS FIRSTNAME, m.LASTNAME AS LASTNAME, m.MIDDLEINITIAL AS MIDDLEINITIAL,
       COALESCE(t.FROMAGENCYID, '') || '/' || COALESCE(t.FROMSERVICESITEID, '') AS XFERFROM,
       COALESCE(t.TOAGENCYID, '') || '/' || COALESCE(t.TOSERVICESITEID, '') AS XFERTO,
       COALESCE(t.CREATEUSERID, t.MODIFYUSERID) AS STAFFID, t.EFFECTIVEDATE AS EFFECTIVEDATE, t.EFFECTIVETIME AS EFFECTIVETIME
FROM TRANSFERHISTORY t
LEFT JOIN MEMBER m ON m.STATEWICID = t.STATEWICID;

-- BatchIssue again, its key now an IDENTITY column as on SQL Server: the batch header is saved first with zero
-- checks to be given its BatchIssueID (BatchIssueMapping marks BatchIssueID FieldTypeEnum.Identity; 030
-- frmBatchIssueOptions / frmBatchIssueOptionsReprint save it through FoodInstrumentServiceAgent.SaveBatchIssue and
-- lock, detail and error rows by the id read back). The table made above from the mapping is dropped here.
CREATE TABLE BatchIssue (
    BatchIssueID int IDENTITY(1,1) NOT NULL,
    IssueDate datetime NULL,
    IssuedBy varchar(50) NULL,
    NumberOfChecks int NULL,
    AgencyId varchar(3) NULL,
    ServiceSiteId varchar(3) NULL,
    VoidedDate datetime NULL,
    VoidedUser varchar(50) NULL,
    VoidedReason varchar(1) NULL,
    CreateUserID varchar(20) NULL,
    CreateDttm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDttm datetime NULL
);

-- BatchIssueResolution: the members the Batch Issue Resolution window lists (030 frmBatchIssueResolution through
-- uspGetParticipantsForBatch), one row a member as 009 BenefitValidatorSp.UpdateBatchIssueResolution writes it after
-- a certification, an issue or a batch (uspDeleteParticipantForBatch, then uspUpdateParticipantForBatch for each row of
-- ds_uspGetParticipantsForBatch): its name, category and dates, Ready (A all benefits, S some, N none), the issues the
-- validator found and the benefit periods it would issue.
CREATE TABLE BatchIssueResolution (
    STATEWICID varchar(8) NOT NULL,
    HOUSEHOLDID varchar(8) NOT NULL,
    LASTNAME varchar(25) NULL,
    FIRSTNAME varchar(20) NULL,
    MIDDLEINITIAL varchar(1) NULL,
    CITY varchar(30) NULL,
    CLINIC varchar(200) NULL,
    DOB datetime NULL,
    LASTLDTU datetime NULL,
    CATEGORY varchar(1) NULL,
    CERTENDDATE datetime NULL,
    MIDCERTDUEDATE datetime NULL,
    ISSUANCEFREQUENCY varchar(1) NULL,
    LASTNUTEDU datetime NULL,
    LASTANTHROP datetime NULL,
    LASTBLOODWORK datetime NULL,
    READY varchar(5) NULL,
    ISSUES varchar(8000) NULL,
    CERTSTARTDATE datetime NULL,
    CLINICID varchar(3) NULL,
    AGENCYID varchar(3) NULL,
    CERTTERMREASON varchar(1) NULL,
    ISTERMED varchar(1) NULL,
    ISSUES2 varchar(8000) NULL,
    ISBATCH varchar(1) NULL,
    ISSELECTED varchar(5) NULL,
    CERTIFICATIONID int NULL,
    PFDTU1 varchar(10) NULL,
    FDTU1 varchar(10) NULL,
    LDTU1 varchar(10) NULL,
    FDTU2 varchar(10) NULL,
    LDTU2 varchar(10) NULL,
    FDTU3 varchar(10) NULL,
    LDTU3 varchar(10) NULL,
    FDTU4 varchar(10) NULL,
    LDTU4 varchar(10) NULL,
    SUGGESTEDCUTTOFFDATE varchar(10) NULL,
    PRIMARY KEY (STATEWICID)
);

-- ======== ReportGenerator (023): the SQL Server catalogue that 022 SystemManager.GetTables / GetTableFields read
-- sysobjects: each table (xtype 'U') and view ('V'), its id its name; syscolumns: each column of the tables, its type name
-- (xtype, the name systypes gives it), its length (the n of varchar(n), else the type's size), precision and scale.
CREATE VIEW sysobjects AS
SELECT name AS name, name AS id, CASE type WHEN 'table' THEN 'U' ELSE 'V' END AS xtype
FROM sqlite_master WHERE type IN ('table', 'view');

CREATE VIEW syscolumns AS
SELECT c.name AS name, m.name AS id,
       lower(trim(CASE WHEN instr(c.type, '(') > 0 THEN substr(c.type, 1, instr(c.type, '(') - 1) ELSE c.type END)) AS xtype,
       CASE WHEN instr(c.type, '(') > 0 THEN CAST(substr(c.type, instr(c.type, '(') + 1, instr(replace(c.type, ',', ')'), ')') - instr(c.type, '(') - 1) AS int)
            WHEN lower(c.type) IN ('datetime', 'bigint', 'float', 'money') THEN 8
            WHEN lower(c.type) = 'bit' THEN 1 WHEN lower(c.type) = 'smallint' THEN 2 ELSE 4 END AS length,
       CASE WHEN instr(c.type, '(') > 0 THEN CAST(substr(c.type, instr(c.type, '(') + 1, instr(replace(c.type, ',', ')'), ')') - instr(c.type, '(') - 1) AS int) END AS prec,
       CASE WHEN instr(c.type, ',') > 0 THEN CAST(substr(c.type, instr(c.type, ',') + 1, instr(c.type, ')') - instr(c.type, ',') - 1) AS int) END AS scale
FROM sqlite_master m, pragma_table_info(m.name) c WHERE m.type = 'table';

CREATE VIEW systypes AS
SELECT DISTINCT xtype AS xtype, xtype AS name FROM syscolumns;

-- V_CLASSSCHEDULES: WIC/Calendar/Mapping/ClassScheduleListItemMapping.vb (005 frmScheduleGroupClass, 043
-- CalendarManager.GetClassSchedules): each class with each of its enrollments (a class without one once), the
-- member and household enrolled and the household's language.
CREATE VIEW V_CLASSSCHEDULES AS
SELECT cs.CLASSSCHEDULEID AS ClassScheduleId, e.ENROLLMENTID AS EnrollmentID, cs.AGENCYID AS AgencyID,
       cs.SERVICESITEID AS ServiceSiteID, e.HOUSEHOLDID AS HouseholdId,
       IFNULL(m.FIRSTNAME, '') || ' ' || IFNULL(m.LASTNAME, '') AS MemberName, cs.CLASSDATE AS ClassDate,
       cs.CLASSTIME AS ClassTime, ct.TOPIC AS Topic, ar.NAME AS Resource, l.DESCRIPTION AS Language,
       cs.DURATION AS DURATION, cs.SEATAVAILABLE AS SEATAVAILABLE, cs.SEATSFILLED AS SEATSFILLED,
       cs.APPOINTMENTRESOURCEID AS APPOINTMENTRESOURCEID, cs.CLASSTYPEID AS CLASSTYPEID, e.STATEWICID AS STATEWICID,
       h.LANGUAGE1 AS LanguagePreferred
FROM CLASSSCHEDULE cs
LEFT JOIN CLASSENROLLMENT e ON e.CLASSSCHEDULEID = cs.CLASSSCHEDULEID
LEFT JOIN MEMBER m ON m.STATEWICID = e.STATEWICID
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = e.HOUSEHOLDID
LEFT JOIN CLASSTYPE ct ON ct.CLASSTYPEID = cs.CLASSTYPEID
LEFT JOIN APPOINTMENTRESOURCE ar ON ar.APPOINTMENTRESOURCEID = cs.APPOINTMENTRESOURCEID
LEFT JOIN REFERENCEDICTIONARY l ON l.CATEGORY = 'LANGUAGE' AND l.EXTERNALID = cs.LANGUAGE;

-- V_ClassEnrollments: WIC/Calendar/Mapping/ClassEnrollmentListItemMapping.vb (043 CalendarManager.GetClassEnrollments;
-- 018 frmAdjustClassSchedules refuses to delete a class that has any): each enrollment in a class, with the member's
-- name and category (MEMBER.WICSTATUS) and the household's telephone. ClientName, one character that nothing reads,
-- is left empty.
CREATE VIEW V_ClassEnrollments AS
SELECT e.CLASSSCHEDULEID AS ClassScheduleId, m.LASTNAME AS LastName, m.FIRSTNAME AS FirstName, NULL AS ClientName,
       e.STATEWICID AS StateWicId, e.HOUSEHOLDID AS HouseholdId, m.WICSTATUS AS WicCategory, h.TELEPHONE1 AS Telephone1
FROM CLASSENROLLMENT e
LEFT JOIN MEMBER m ON m.STATEWICID = e.STATEWICID
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = e.HOUSEHOLDID;

-- V_UpcomingAppointments: WIC/Calendar/Mapping/UpcomingAppointmentsMapping.vb (043 CalendarManager.GetUpcomingAppointments;
-- the caller filters by agency, clinic, date range and resource; 018 frmViewAppointmentTypes refuses to delete a type
-- that one of them has): each appointment, with the clinic, the resource, the type's description, the member's name,
-- high-risk and disability flags and the household's telephone and interpreter flag.
CREATE VIEW V_UpcomingAppointments AS
SELECT p.AGENCYID AS AgencyId, p.APPOINTMENTDATE AS AppointmentDate, p.APPOINTMENTTIME AS Appointmenttime,
       p.APPOINTMENTRESOURCEID AS AppointmentResourceId, r.NAME AS Resource, p.STATEWICID AS StateWicId,
       p.HOUSEHOLDID AS HouseholdId, p.SERVICESITEID AS ServiceSiteID, s.SERVICESITENAME AS ServiceSiteName,
       RTRIM(COALESCE(m.LASTNAME, '')) || ', ' || COALESCE(m.FIRSTNAME, '') AS MemberName,
       COALESCE(m.HIGHRISK, 'N') AS HIGHRISK, COALESCE(h.INTERPRETERNEEDED, 'N') AS InterpreterNeeded,
       h.TELEPHONE1 AS Telephone1, m.DISABILITY AS Disability, t.DESCRIPTION AS Description,
       p.APPOINTMENTTYPEID AS AppointmentTypeID
FROM APPOINTMENT p
LEFT JOIN MEMBER m ON m.STATEWICID = p.STATEWICID
LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = p.HOUSEHOLDID
LEFT JOIN SERVICESITE s ON s.AGENCYID = p.AGENCYID AND s.SERVICESITEID = p.SERVICESITEID
LEFT JOIN APPOINTMENTRESOURCE r ON r.APPOINTMENTRESOURCEID = p.APPOINTMENTRESOURCEID
LEFT JOIN APPOINTMENTTYPE t ON t.APPOINTMENTTYPEID = p.APPOINTMENTTYPEID;

-- V_CLASS_ATTENDANCE (after the tables it reads): WIC/Calendar/Mapping/ClassAttendanceListItemMapping.vb (043 CalendarManager.GetClassAttendance: P8
-- Class Attendance Report, 005 frmGenerateClassAttendance, by agency and class date). In the product a view: each
-- enrollment in a group class (CLASSENROLLMENT, CLASSSCHEDULE) with its topic (CLASSTYPE), resource's name
-- (APPOINTMENTRESOURCE), the member's name, whether the class was attended, and the agency's and clinic's names.
CREATE VIEW V_CLASS_ATTENDANCE AS
SELECT cs.AGENCYID AS AgencyId, a.NAME AS AgencyName, cs.SERVICESITEID AS ServiceSiteId, s.SERVICESITENAME AS ServiceSiteName,
       cs.CLASSDATE AS ClassDate, cs.CLASSTIME AS ClassTime, cs.CLASSTYPEID AS ClassTypeId, ct.TOPIC AS Topic,
       cs.APPOINTMENTRESOURCEID AS AppointmentResourceId, ar.NAME AS ResourceName, e.STATEWICID AS StateWicId,
       IFNULL(m.FIRSTNAME, '') || ' ' || IFNULL(m.LASTNAME, '') AS MemberName, e.ENROLLMENTKEPT AS EnrollmentKept
FROM CLASSENROLLMENT e
JOIN CLASSSCHEDULE cs ON cs.CLASSSCHEDULEID = e.CLASSSCHEDULEID
LEFT JOIN MEMBER m ON m.STATEWICID = e.STATEWICID
LEFT JOIN CLASSTYPE ct ON ct.CLASSTYPEID = cs.CLASSTYPEID
LEFT JOIN APPOINTMENTRESOURCE ar ON ar.APPOINTMENTRESOURCEID = cs.APPOINTMENTRESOURCEID
LEFT JOIN AGENCY a ON a.AGENCYID = cs.AGENCYID
LEFT JOIN SERVICESITE s ON s.AGENCYID = cs.AGENCYID AND s.SERVICESITEID = cs.SERVICESITEID;

-- ======== MasterCalendar (018): the calendars it prints (after the tables they read)
-- V_GROUPCLASS_CALENDAR: WIC/Calendar/Mapping/GroupClassCalendarListItemMapping.vb (018 frmPrintClinicClassCalendar
-- through CalendarManager.GetGroupClassCalendarList): each group class scheduled, with its agency and clinic
-- ("010 - Central Agency"), its resource's name and its class type's topic.
CREATE VIEW V_GROUPCLASS_CALENDAR AS
SELECT cs.AGENCYID AS AGENCYID, cs.SERVICESITEID AS SERVICESITEID,
       a.AGENCYID || ' - ' || COALESCE(a.NAME, '') AS AGENCYNAME,
       s.SERVICESITEID || ' - ' || COALESCE(s.SERVICESITENAME, '') AS SERVICESITENAME,
       cs.CLASSDATE AS CLASSDATE, cs.CLASSTIME AS CLASSTIME, r.NAME AS RESOURCENAME, t.TOPIC AS TOPIC
FROM CLASSSCHEDULE cs
LEFT JOIN AGENCY a ON a.AGENCYID = cs.AGENCYID
LEFT JOIN SERVICESITE s ON s.AGENCYID = cs.AGENCYID AND s.SERVICESITEID = cs.SERVICESITEID
LEFT JOIN APPOINTMENTRESOURCE r ON r.APPOINTMENTRESOURCEID = cs.APPOINTMENTRESOURCEID
LEFT JOIN CLASSTYPE t ON t.CLASSTYPEID = cs.CLASSTYPEID;

-- V_MASTER_CALENDAR: WIC/Calendar/Mapping/MasterCalendarListItemMapping.vb (018 frmPrintMasterCalendar): each holiday
-- of a clinic, with the agency's and the clinic's names.
CREATE VIEW V_MASTER_CALENDAR AS
SELECT h.AGENCYID AS AGENCYID, h.SERVICESITEID AS SERVICESITEID, h.HOLIDAYDATE AS DATE, h.DESCRIPTION AS DAYDESCRIPTION,
       a.NAME AS AgencyName, s.SERVICESITENAME AS ClinicName
FROM HOLIDAY h
LEFT JOIN AGENCY a ON a.AGENCYID = h.AGENCYID
LEFT JOIN SERVICESITE s ON s.AGENCYID = h.AGENCYID AND s.SERVICESITEID = h.SERVICESITEID;

-- VENDORGEOGRAPHICALAREAMODE: how vendors are placed in geographic areas, one row (059 VendorManager
-- Get/SaveVendorGeographicAreaMode through uspVendorGeographicalAreaMode_SELECT/_UPDATE).
CREATE TABLE VENDORGEOGRAPHICALAREAMODE (
    AREAMODE int NOT NULL
);

-- VENDORGEOGRAPHICALAREA: the custom geographic areas of vendors (VENDOR.AREAID; 059 VendorManager
-- Get/SaveVendorGeographicalAreas through uspVendorGeographicalAreas_SELECT/_INSERT/_UPDATE/_DELETE).
CREATE TABLE VENDORGEOGRAPHICALAREA (
    AREAID int IDENTITY(1,1) NOT NULL,
    NAME varchar(50) NULL,
    DESCRIPTION varchar(50) NULL,
    ACTIVE varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (AREAID)
);

-- V_FOODINSTRUMENT_DISPOSITION: Mapping/FIDispositionListItemMapping.vb (FoodInstrumentsManager.GetFoodInstrumentDisposition,
-- the Food Instrument Disposition look-up by benefit number, member, household or vendor). In the product a view: each
-- food instrument (its serial number the benefit number) with its set's member, dates and site, the member's name and
-- the vendor that redeemed it; CheckStatus as CheckStatusTypeEnum counts it: 0 redeemed, 1 voided, 2 expired, 3 stolen,
-- 4 issued, 6 lost.
CREATE VIEW V_FOODINSTRUMENT_DISPOSITION AS
SELECT f.SERIALNO AS CheckNumber, f.FOODINSTRUMENTTYPE AS FoodInstrumentType, s.SERVICESITEID AS ServiceSiteId,
       CASE WHEN f.VOIDEDDATE IS NOT NULL THEN 1 WHEN f.REPORTEDSTOLENDATE IS NOT NULL THEN 3
            WHEN f.REPORTEDLOSTDATE IS NOT NULL THEN 6 WHEN f.PAIDDATE IS NOT NULL THEN 0
            WHEN f.EXPIRATIONDATE < date('now', 'localtime') THEN 2 ELSE 4 END AS CheckStatus,
       s.ISSUEDDATE AS IssuedDate, s.PARTICIPATIONDATE AS ParticipationDate, f.EXPIRATIONDATE AS ExpirationDate,
       s.FIRSTUSEDATE AS FirstUseDate, s.LASTUSEDATE AS LastUseDate, f.PAIDDATE AS PaidDate, f.PAIDAMT AS PaidAmount,
       f.VOIDEDDATE AS VoidDate, f.VOIDREASON AS VoidReason, f.REPORTEDSTOLENDATE AS ReportedStolenDate,
       f.REPORTEDLOSTDATE AS ReportedLostDate, s.STATEWICID AS StateWicId, m.HOUSEHOLDID AS HouseholdId,
       m.FIRSTNAME AS FirstName, m.LASTNAME AS LastName, m.MIDDLEINITIAL AS MiddleInitial, s.WICSTATUS AS WicStatus,
       s.PRIORITY AS Priority, f.VENDORID AS VendorId, f.STAMPNUMBER AS StampNumber, CAST(f.PEERGROUP AS decimal(18,0)) AS PeerGroup,
       v.TRADENAME AS VendorName, NULL AS AvgPrice, NULL AS PercentOver, NULL AS MaxPrice, f.REJECTED AS IsRejected,
       s.MAILED AS Mailed, f.CREATEUSERID AS CREATEUSERID, s.PRINTEDFDTU AS PRINTEDFDTU, f.STAFFIDVOIDSTOLEN AS STAFFIDVOIDSTOLEN
FROM FOODINSTRUMENT f
JOIN FOODINSTRUMENTSET s ON s.FOODINSTRUMENTSETID = f.FOODINSTRUMENTSETID
LEFT JOIN MEMBER m ON m.STATEWICID = s.STATEWICID
LEFT JOIN VENDOR v ON v.VENDORID = f.VENDORID;

-- V_FOODINSTRUMENT (023 ReportGenerator's filter and destination): the food instruments under the view name the ad-hoc
-- report reads in place of the table FOODINSTRUMENT.
CREATE VIEW V_FOODINSTRUMENT AS SELECT * FROM FOODINSTRUMENT;

-- RetailItems: the retail items price lists are kept by (064 frmManageRetailItems; 059 VendorManager.SaveRetailItems);
-- Template, TemplateItem: the price-list templates that hold them (the save drops inactive items from active ones).
CREATE TABLE RetailItems (
    RetailItemID int IDENTITY(1,1) NOT NULL,
    DistributionItemID int NULL,
    Description varchar(100) NULL,
    Size decimal(18,2) NULL,
    Active varchar(1) NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDtTm datetime NULL,
    PRIMARY KEY (RetailItemID)
);
CREATE TABLE Template (
    TemplateId int IDENTITY(1,1) NOT NULL,
    Active varchar(1) NULL,
    PRIMARY KEY (TemplateId)
);
CREATE TABLE TemplateItem (
    TemplateId int NOT NULL,
    RetailItemId int NOT NULL,
    PRIMARY KEY (TemplateId, RetailItemId)
);
-- VendorPriceRetail, VendorPriceRetailPending, CorporatePriceRetailPending: the retail items' prices of vendors and
-- those pending of vendors and corporate parents, by which an item is in use (059 VendorManager.IsRetailItemInUse).
CREATE TABLE VendorPriceRetail (RetailItemId int NOT NULL);
CREATE TABLE VendorPriceRetailPending (RetailItemId int NOT NULL);
CREATE TABLE CorporatePriceRetailPending (RetailItemId int NOT NULL);

-- CORPORATEPARENTZONE: the zones of a corporate parent's vendors (059 VendorManager GetZone, SaveVendorZone, DeleteZone;
-- VENDOR.ZONEID); CorporatePriceListPending: a corporate parent's price lists pending, by zone, by which its zones are
-- in use (059 VendorManager.IsCorporateParentZonesUse, SaveVendorZone).
CREATE TABLE CORPORATEPARENTZONE (
    ZONEID int IDENTITY(1,1) NOT NULL,
    DESCRIPTION varchar(50) NULL,
    CORPORATEPARENTID int NULL,
    ACTIVE varchar(1) NULL,
    PRIMARY KEY (ZONEID)
);
CREATE TABLE CorporatePriceListPending (CorporateParentId int NOT NULL, ZoneId int NULL);

-- REFERENCETABLECATALOG.MODIFYDTTM: a catalogued table is marked changed when a row of it is inserted, updated or
-- deleted, so the login's reference-data update (022 SystemManager.GetLocalRefData) brings the tables changed since the
-- workstation's last one. A view's entry (V_ALLLOCATIONS, V_CountyCityByZip) is marked by its tables too, the
-- ReferenceDictionary's by its categories (REFDICTIONARYCATEGORY).
CREATE TRIGGER STATEBUSINESSRULES_CATALOGUE_I AFTER INSERT ON STATEBUSINESSRULES BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('StateBusinessRules'); END;
CREATE TRIGGER STATEBUSINESSRULES_CATALOGUE_U AFTER UPDATE ON STATEBUSINESSRULES BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('StateBusinessRules'); END;
CREATE TRIGGER STATEBUSINESSRULES_CATALOGUE_D AFTER DELETE ON STATEBUSINESSRULES BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('StateBusinessRules'); END;
CREATE TRIGGER AGENCY_CATALOGUE_I AFTER INSERT ON AGENCY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('Agency','V_ALLLOCATIONS'); END;
CREATE TRIGGER AGENCY_CATALOGUE_U AFTER UPDATE ON AGENCY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('Agency','V_ALLLOCATIONS'); END;
CREATE TRIGGER AGENCY_CATALOGUE_D AFTER DELETE ON AGENCY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('Agency','V_ALLLOCATIONS'); END;
CREATE TRIGGER SERVICESITE_CATALOGUE_I AFTER INSERT ON SERVICESITE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('ServiceSite','V_ALLLOCATIONS'); END;
CREATE TRIGGER SERVICESITE_CATALOGUE_U AFTER UPDATE ON SERVICESITE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('ServiceSite','V_ALLLOCATIONS'); END;
CREATE TRIGGER SERVICESITE_CATALOGUE_D AFTER DELETE ON SERVICESITE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('ServiceSite','V_ALLLOCATIONS'); END;
CREATE TRIGGER STATEPROFILE_CATALOGUE_I AFTER INSERT ON STATEPROFILE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('StateProfile'); END;
CREATE TRIGGER STATEPROFILE_CATALOGUE_U AFTER UPDATE ON STATEPROFILE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('StateProfile'); END;
CREATE TRIGGER STATEPROFILE_CATALOGUE_D AFTER DELETE ON STATEPROFILE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('StateProfile'); END;
CREATE TRIGGER LOCATION_CATALOGUE_I AFTER INSERT ON LOCATION BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('Location','V_ALLLOCATIONS'); END;
CREATE TRIGGER LOCATION_CATALOGUE_U AFTER UPDATE ON LOCATION BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('Location','V_ALLLOCATIONS'); END;
CREATE TRIGGER LOCATION_CATALOGUE_D AFTER DELETE ON LOCATION BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('Location','V_ALLLOCATIONS'); END;
CREATE TRIGGER REFERENCEDICTIONARY_CATALOGUE_I AFTER INSERT ON REFERENCEDICTIONARY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('ReferenceDictionary'); END;
CREATE TRIGGER REFERENCEDICTIONARY_CATALOGUE_U AFTER UPDATE ON REFERENCEDICTIONARY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('ReferenceDictionary'); END;
CREATE TRIGGER REFERENCEDICTIONARY_CATALOGUE_D AFTER DELETE ON REFERENCEDICTIONARY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('ReferenceDictionary'); END;
CREATE TRIGGER REFDICTIONARYCATEGORY_CATALOGUE_I AFTER INSERT ON REFDICTIONARYCATEGORY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('ReferenceDictionary'); END;
CREATE TRIGGER REFDICTIONARYCATEGORY_CATALOGUE_U AFTER UPDATE ON REFDICTIONARYCATEGORY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('ReferenceDictionary'); END;
CREATE TRIGGER REFDICTIONARYCATEGORY_CATALOGUE_D AFTER DELETE ON REFDICTIONARYCATEGORY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('ReferenceDictionary'); END;
CREATE TRIGGER WICSTATUS_CATALOGUE_I AFTER INSERT ON WICSTATUS BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('WicStatus'); END;
CREATE TRIGGER WICSTATUS_CATALOGUE_U AFTER UPDATE ON WICSTATUS BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('WicStatus'); END;
CREATE TRIGGER WICSTATUS_CATALOGUE_D AFTER DELETE ON WICSTATUS BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('WicStatus'); END;
CREATE TRIGGER PRIORITYPERWICSTATUS_CATALOGUE_I AFTER INSERT ON PRIORITYPERWICSTATUS BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('PRIORITYPERWICSTATUS'); END;
CREATE TRIGGER PRIORITYPERWICSTATUS_CATALOGUE_U AFTER UPDATE ON PRIORITYPERWICSTATUS BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('PRIORITYPERWICSTATUS'); END;
CREATE TRIGGER PRIORITYPERWICSTATUS_CATALOGUE_D AFTER DELETE ON PRIORITYPERWICSTATUS BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('PRIORITYPERWICSTATUS'); END;
CREATE TRIGGER AGECATEGORY_CATALOGUE_I AFTER INSERT ON AGECATEGORY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('AgeCategory'); END;
CREATE TRIGGER AGECATEGORY_CATALOGUE_U AFTER UPDATE ON AGECATEGORY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('AgeCategory'); END;
CREATE TRIGGER AGECATEGORY_CATALOGUE_D AFTER DELETE ON AGECATEGORY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('AgeCategory'); END;
CREATE TRIGGER RISKFACTORREFERENCE_CATALOGUE_I AFTER INSERT ON RISKFACTORREFERENCE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('RiskfactorReference'); END;
CREATE TRIGGER RISKFACTORREFERENCE_CATALOGUE_U AFTER UPDATE ON RISKFACTORREFERENCE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('RiskfactorReference'); END;
CREATE TRIGGER RISKFACTORREFERENCE_CATALOGUE_D AFTER DELETE ON RISKFACTORREFERENCE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('RiskfactorReference'); END;
CREATE TRIGGER COUNTY_CATALOGUE_I AFTER INSERT ON COUNTY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('County','V_CountyCityByZip'); END;
CREATE TRIGGER COUNTY_CATALOGUE_U AFTER UPDATE ON COUNTY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('County','V_CountyCityByZip'); END;
CREATE TRIGGER COUNTY_CATALOGUE_D AFTER DELETE ON COUNTY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('County','V_CountyCityByZip'); END;
CREATE TRIGGER LEGALMUNICIPALITY_CATALOGUE_I AFTER INSERT ON LEGALMUNICIPALITY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('LegalMunicipality'); END;
CREATE TRIGGER LEGALMUNICIPALITY_CATALOGUE_U AFTER UPDATE ON LEGALMUNICIPALITY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('LegalMunicipality'); END;
CREATE TRIGGER LEGALMUNICIPALITY_CATALOGUE_D AFTER DELETE ON LEGALMUNICIPALITY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('LegalMunicipality'); END;
CREATE TRIGGER LOCALMUNICIPALITY_CATALOGUE_I AFTER INSERT ON LOCALMUNICIPALITY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('LocalMunicipality','V_CountyCityByZip'); END;
CREATE TRIGGER LOCALMUNICIPALITY_CATALOGUE_U AFTER UPDATE ON LOCALMUNICIPALITY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('LocalMunicipality','V_CountyCityByZip'); END;
CREATE TRIGGER LOCALMUNICIPALITY_CATALOGUE_D AFTER DELETE ON LOCALMUNICIPALITY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('LocalMunicipality','V_CountyCityByZip'); END;
CREATE TRIGGER COUNTYCITYBYZIP_CATALOGUE_I AFTER INSERT ON COUNTYCITYBYZIP BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('V_CountyCityByZip'); END;
CREATE TRIGGER COUNTYCITYBYZIP_CATALOGUE_U AFTER UPDATE ON COUNTYCITYBYZIP BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('V_CountyCityByZip'); END;
CREATE TRIGGER COUNTYCITYBYZIP_CATALOGUE_D AFTER DELETE ON COUNTYCITYBYZIP BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('V_CountyCityByZip'); END;
CREATE TRIGGER IMMUNIZATIONSERIES_CATALOGUE_I AFTER INSERT ON IMMUNIZATIONSERIES BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('ImmunizationSeries'); END;
CREATE TRIGGER IMMUNIZATIONSERIES_CATALOGUE_U AFTER UPDATE ON IMMUNIZATIONSERIES BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('ImmunizationSeries'); END;
CREATE TRIGGER IMMUNIZATIONSERIES_CATALOGUE_D AFTER DELETE ON IMMUNIZATIONSERIES BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('ImmunizationSeries'); END;
CREATE TRIGGER VACCINE_CATALOGUE_I AFTER INSERT ON VACCINE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('Vaccine'); END;
CREATE TRIGGER VACCINE_CATALOGUE_U AFTER UPDATE ON VACCINE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('Vaccine'); END;
CREATE TRIGGER VACCINE_CATALOGUE_D AFTER DELETE ON VACCINE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('Vaccine'); END;
CREATE TRIGGER RACEETHNICITY_CATALOGUE_I AFTER INSERT ON RACEETHNICITY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('raceEthnicity'); END;
CREATE TRIGGER RACEETHNICITY_CATALOGUE_U AFTER UPDATE ON RACEETHNICITY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('raceEthnicity'); END;
CREATE TRIGGER RACEETHNICITY_CATALOGUE_D AFTER DELETE ON RACEETHNICITY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('raceEthnicity'); END;
CREATE TRIGGER INCOMEELIGIBILITYAMOUNT_CATALOGUE_I AFTER INSERT ON INCOMEELIGIBILITYAMOUNT BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('IncomeEligibilityAmount'); END;
CREATE TRIGGER INCOMEELIGIBILITYAMOUNT_CATALOGUE_U AFTER UPDATE ON INCOMEELIGIBILITYAMOUNT BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('IncomeEligibilityAmount'); END;
CREATE TRIGGER INCOMEELIGIBILITYAMOUNT_CATALOGUE_D AFTER DELETE ON INCOMEELIGIBILITYAMOUNT BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('IncomeEligibilityAmount'); END;
CREATE TRIGGER BASEFOODCATEGORY_CATALOGUE_I AFTER INSERT ON BASEFOODCATEGORY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('BaseFoodCategory'); END;
CREATE TRIGGER BASEFOODCATEGORY_CATALOGUE_U AFTER UPDATE ON BASEFOODCATEGORY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('BaseFoodCategory'); END;
CREATE TRIGGER BASEFOODCATEGORY_CATALOGUE_D AFTER DELETE ON BASEFOODCATEGORY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('BaseFoodCategory'); END;
CREATE TRIGGER FOODITEM_CATALOGUE_I AFTER INSERT ON FOODITEM BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('FoodItem'); END;
CREATE TRIGGER FOODITEM_CATALOGUE_U AFTER UPDATE ON FOODITEM BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('FoodItem'); END;
CREATE TRIGGER FOODITEM_CATALOGUE_D AFTER DELETE ON FOODITEM BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('FoodItem'); END;
CREATE TRIGGER FOODDISTRIBUTIONITEM_CATALOGUE_I AFTER INSERT ON FOODDISTRIBUTIONITEM BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('FoodDistributionItem'); END;
CREATE TRIGGER FOODDISTRIBUTIONITEM_CATALOGUE_U AFTER UPDATE ON FOODDISTRIBUTIONITEM BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('FoodDistributionItem'); END;
CREATE TRIGGER FOODDISTRIBUTIONITEM_CATALOGUE_D AFTER DELETE ON FOODDISTRIBUTIONITEM BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('FoodDistributionItem'); END;
CREATE TRIGGER ITEMPURCHASESIZE_CATALOGUE_I AFTER INSERT ON ITEMPURCHASESIZE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('ItemPurchaseSize'); END;
CREATE TRIGGER ITEMPURCHASESIZE_CATALOGUE_U AFTER UPDATE ON ITEMPURCHASESIZE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('ItemPurchaseSize'); END;
CREATE TRIGGER ITEMPURCHASESIZE_CATALOGUE_D AFTER DELETE ON ITEMPURCHASESIZE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('ItemPurchaseSize'); END;
CREATE TRIGGER FOODPACKAGE_CATALOGUE_I AFTER INSERT ON FOODPACKAGE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('FoodPackage'); END;
CREATE TRIGGER FOODPACKAGE_CATALOGUE_U AFTER UPDATE ON FOODPACKAGE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('FoodPackage'); END;
CREATE TRIGGER FOODPACKAGE_CATALOGUE_D AFTER DELETE ON FOODPACKAGE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('FoodPackage'); END;
CREATE TRIGGER FOODPACKAGEITEM_CATALOGUE_I AFTER INSERT ON FOODPACKAGEITEM BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('FoodPackageItem'); END;
CREATE TRIGGER FOODPACKAGEITEM_CATALOGUE_U AFTER UPDATE ON FOODPACKAGEITEM BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('FoodPackageItem'); END;
CREATE TRIGGER FOODPACKAGEITEM_CATALOGUE_D AFTER DELETE ON FOODPACKAGEITEM BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('FoodPackageItem'); END;
CREATE TRIGGER FOODINSTRUMENTTYPE_CATALOGUE_I AFTER INSERT ON FOODINSTRUMENTTYPE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('FoodInstrumentType'); END;
CREATE TRIGGER FOODINSTRUMENTTYPE_CATALOGUE_U AFTER UPDATE ON FOODINSTRUMENTTYPE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('FoodInstrumentType'); END;
CREATE TRIGGER FOODINSTRUMENTTYPE_CATALOGUE_D AFTER DELETE ON FOODINSTRUMENTTYPE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('FoodInstrumentType'); END;
CREATE TRIGGER FOODINSTRUMENTTYPEWICSTATUS_CATALOGUE_I AFTER INSERT ON FOODINSTRUMENTTYPEWICSTATUS BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('FoodInstrumentTypeWicStatus'); END;
CREATE TRIGGER FOODINSTRUMENTTYPEWICSTATUS_CATALOGUE_U AFTER UPDATE ON FOODINSTRUMENTTYPEWICSTATUS BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('FoodInstrumentTypeWicStatus'); END;
CREATE TRIGGER FOODINSTRUMENTTYPEWICSTATUS_CATALOGUE_D AFTER DELETE ON FOODINSTRUMENTTYPEWICSTATUS BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('FoodInstrumentTypeWicStatus'); END;
CREATE TRIGGER APPOINTMENTTYPE_CATALOGUE_I AFTER INSERT ON APPOINTMENTTYPE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('AppointmentType'); END;
CREATE TRIGGER APPOINTMENTTYPE_CATALOGUE_U AFTER UPDATE ON APPOINTMENTTYPE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('AppointmentType'); END;
CREATE TRIGGER APPOINTMENTTYPE_CATALOGUE_D AFTER DELETE ON APPOINTMENTTYPE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('AppointmentType'); END;
CREATE TRIGGER APPOINTMENTRESOURCE_CATALOGUE_I AFTER INSERT ON APPOINTMENTRESOURCE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('AppointmentResource'); END;
CREATE TRIGGER APPOINTMENTRESOURCE_CATALOGUE_U AFTER UPDATE ON APPOINTMENTRESOURCE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('AppointmentResource'); END;
CREATE TRIGGER APPOINTMENTRESOURCE_CATALOGUE_D AFTER DELETE ON APPOINTMENTRESOURCE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('AppointmentResource'); END;
CREATE TRIGGER CLASSTYPE_CATALOGUE_I AFTER INSERT ON CLASSTYPE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('ClassType'); END;
CREATE TRIGGER CLASSTYPE_CATALOGUE_U AFTER UPDATE ON CLASSTYPE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('ClassType'); END;
CREATE TRIGGER CLASSTYPE_CATALOGUE_D AFTER DELETE ON CLASSTYPE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('ClassType'); END;
CREATE TRIGGER BUSINESSDAY_CATALOGUE_I AFTER INSERT ON BUSINESSDAY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('BusinessDay'); END;
CREATE TRIGGER BUSINESSDAY_CATALOGUE_U AFTER UPDATE ON BUSINESSDAY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('BusinessDay'); END;
CREATE TRIGGER BUSINESSDAY_CATALOGUE_D AFTER DELETE ON BUSINESSDAY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('BusinessDay'); END;
CREATE TRIGGER BUSINESSHOUR_CATALOGUE_I AFTER INSERT ON BUSINESSHOUR BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('BusinessHour'); END;
CREATE TRIGGER BUSINESSHOUR_CATALOGUE_U AFTER UPDATE ON BUSINESSHOUR BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('BusinessHour'); END;
CREATE TRIGGER BUSINESSHOUR_CATALOGUE_D AFTER DELETE ON BUSINESSHOUR BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('BusinessHour'); END;
CREATE TRIGGER RESOURCESCHEDULE_CATALOGUE_I AFTER INSERT ON RESOURCESCHEDULE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('ResourceSchedule'); END;
CREATE TRIGGER RESOURCESCHEDULE_CATALOGUE_U AFTER UPDATE ON RESOURCESCHEDULE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('ResourceSchedule'); END;
CREATE TRIGGER RESOURCESCHEDULE_CATALOGUE_D AFTER DELETE ON RESOURCESCHEDULE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('ResourceSchedule'); END;
CREATE TRIGGER HOLIDAY_CATALOGUE_I AFTER INSERT ON HOLIDAY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('Holiday'); END;
CREATE TRIGGER HOLIDAY_CATALOGUE_U AFTER UPDATE ON HOLIDAY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('Holiday'); END;
CREATE TRIGGER HOLIDAY_CATALOGUE_D AFTER DELETE ON HOLIDAY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('Holiday'); END;
CREATE TRIGGER EDUCATIONTOPIC_CATALOGUE_I AFTER INSERT ON EDUCATIONTOPIC BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('EducationTopic'); END;
CREATE TRIGGER EDUCATIONTOPIC_CATALOGUE_U AFTER UPDATE ON EDUCATIONTOPIC BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('EducationTopic'); END;
CREATE TRIGGER EDUCATIONTOPIC_CATALOGUE_D AFTER DELETE ON EDUCATIONTOPIC BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('EducationTopic'); END;
CREATE TRIGGER BFCONTACTTOPIC_CATALOGUE_I AFTER INSERT ON BFCONTACTTOPIC BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('BFCONTACTTOPIC'); END;
CREATE TRIGGER BFCONTACTTOPIC_CATALOGUE_U AFTER UPDATE ON BFCONTACTTOPIC BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('BFCONTACTTOPIC'); END;
CREATE TRIGGER BFCONTACTTOPIC_CATALOGUE_D AFTER DELETE ON BFCONTACTTOPIC BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('BFCONTACTTOPIC'); END;
CREATE TRIGGER STORETYPE_CATALOGUE_I AFTER INSERT ON STORETYPE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('StoreType'); END;
CREATE TRIGGER STORETYPE_CATALOGUE_U AFTER UPDATE ON STORETYPE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('StoreType'); END;
CREATE TRIGGER STORETYPE_CATALOGUE_D AFTER DELETE ON STORETYPE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('StoreType'); END;
CREATE TRIGGER PEERGROUP_CATALOGUE_I AFTER INSERT ON PEERGROUP BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('PeerGroup'); END;
CREATE TRIGGER PEERGROUP_CATALOGUE_U AFTER UPDATE ON PEERGROUP BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('PeerGroup'); END;
CREATE TRIGGER PEERGROUP_CATALOGUE_D AFTER DELETE ON PEERGROUP BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('PeerGroup'); END;
CREATE TRIGGER OTHEROWNERSHIPSTRUCTURE_CATALOGUE_I AFTER INSERT ON OTHEROWNERSHIPSTRUCTURE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('OtherOwnershipStructure'); END;
CREATE TRIGGER OTHEROWNERSHIPSTRUCTURE_CATALOGUE_U AFTER UPDATE ON OTHEROWNERSHIPSTRUCTURE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('OtherOwnershipStructure'); END;
CREATE TRIGGER OTHEROWNERSHIPSTRUCTURE_CATALOGUE_D AFTER DELETE ON OTHEROWNERSHIPSTRUCTURE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('OtherOwnershipStructure'); END;
CREATE TRIGGER COMPLAINTTYPE_CATALOGUE_I AFTER INSERT ON COMPLAINTTYPE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('ComplaintType'); END;
CREATE TRIGGER COMPLAINTTYPE_CATALOGUE_U AFTER UPDATE ON COMPLAINTTYPE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('ComplaintType'); END;
CREATE TRIGGER COMPLAINTTYPE_CATALOGUE_D AFTER DELETE ON COMPLAINTTYPE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('ComplaintType'); END;
CREATE TRIGGER VIOLATIONTYPE_CATALOGUE_I AFTER INSERT ON VIOLATIONTYPE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('ViolationType'); END;
CREATE TRIGGER VIOLATIONTYPE_CATALOGUE_U AFTER UPDATE ON VIOLATIONTYPE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('ViolationType'); END;
CREATE TRIGGER VIOLATIONTYPE_CATALOGUE_D AFTER DELETE ON VIOLATIONTYPE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('ViolationType'); END;
CREATE TRIGGER MONITORAREA_CATALOGUE_I AFTER INSERT ON MONITORAREA BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('MonitorArea'); END;
CREATE TRIGGER MONITORAREA_CATALOGUE_U AFTER UPDATE ON MONITORAREA BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('MonitorArea'); END;
CREATE TRIGGER MONITORAREA_CATALOGUE_D AFTER DELETE ON MONITORAREA BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('MonitorArea'); END;
CREATE TRIGGER REQUIREDFIELDS_CATALOGUE_I AFTER INSERT ON REQUIREDFIELDS BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('RequiredFields'); END;
CREATE TRIGGER REQUIREDFIELDS_CATALOGUE_U AFTER UPDATE ON REQUIREDFIELDS BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('RequiredFields'); END;
CREATE TRIGGER REQUIREDFIELDS_CATALOGUE_D AFTER DELETE ON REQUIREDFIELDS BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('RequiredFields'); END;
CREATE TRIGGER HEALTHFACILITY_CATALOGUE_I AFTER INSERT ON HEALTHFACILITY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('HealthFacility'); END;
CREATE TRIGGER HEALTHFACILITY_CATALOGUE_U AFTER UPDATE ON HEALTHFACILITY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('HealthFacility'); END;
CREATE TRIGGER HEALTHFACILITY_CATALOGUE_D AFTER DELETE ON HEALTHFACILITY BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('HealthFacility'); END;
CREATE TRIGGER MEDICALHOME_CATALOGUE_I AFTER INSERT ON MEDICALHOME BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('MedicalHome'); END;
CREATE TRIGGER MEDICALHOME_CATALOGUE_U AFTER UPDATE ON MEDICALHOME BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('MedicalHome'); END;
CREATE TRIGGER MEDICALHOME_CATALOGUE_D AFTER DELETE ON MEDICALHOME BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('MedicalHome'); END;
CREATE TRIGGER STATEUSECAPTION_CATALOGUE_I AFTER INSERT ON STATEUSECAPTION BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('StateUseCaption'); END;
CREATE TRIGGER STATEUSECAPTION_CATALOGUE_U AFTER UPDATE ON STATEUSECAPTION BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('StateUseCaption'); END;
CREATE TRIGGER STATEUSECAPTION_CATALOGUE_D AFTER DELETE ON STATEUSECAPTION BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('StateUseCaption'); END;
CREATE TRIGGER STATEUSECODE_CATALOGUE_I AFTER INSERT ON STATEUSECODE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('StateUseCode'); END;
CREATE TRIGGER STATEUSECODE_CATALOGUE_U AFTER UPDATE ON STATEUSECODE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('StateUseCode'); END;
CREATE TRIGGER STATEUSECODE_CATALOGUE_D AFTER DELETE ON STATEUSECODE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('StateUseCode'); END;
CREATE TRIGGER LOCALUSECAPTION_CATALOGUE_I AFTER INSERT ON LOCALUSECAPTION BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('LocalUseCaption'); END;
CREATE TRIGGER LOCALUSECAPTION_CATALOGUE_U AFTER UPDATE ON LOCALUSECAPTION BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('LocalUseCaption'); END;
CREATE TRIGGER LOCALUSECAPTION_CATALOGUE_D AFTER DELETE ON LOCALUSECAPTION BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('LocalUseCaption'); END;
CREATE TRIGGER LOCALUSECODE_CATALOGUE_I AFTER INSERT ON LOCALUSECODE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('LocalUseCode'); END;
CREATE TRIGGER LOCALUSECODE_CATALOGUE_U AFTER UPDATE ON LOCALUSECODE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('LocalUseCode'); END;
CREATE TRIGGER LOCALUSECODE_CATALOGUE_D AFTER DELETE ON LOCALUSECODE BEGIN UPDATE REFERENCETABLECATALOG SET MODIFYDTTM = strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime') WHERE REFERENCETABLECATALOGID IN ('LocalUseCode'); END;
