-- uspEducationContactItemsSave: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Saves an education contact and its topics (055 ParticipantManager.SaveEducationContact; P5 group class credit):
-- @pContactXml is the XML of an EducationContacts data set (one <EducationContact> element), @pContactItemXml that
-- of its EducationContactItems (one <EducationContactItem> a topic), elements named as the business objects'
-- properties. The contact saved before under @pOriginalDate (or at the new date) with the same member, method and
-- type is replaced, with its topics. The row and column patterns and declarations change nothing here.
-- Parameters: @pModifyUserID varchar(20), @pOriginalDate datetime, @pContactXml varchar(max), @pContactRowPattern varchar(256), @pContactColumnPattern varchar(1000), @pContactColumnDeclaration varchar(1000), @pContactItemXml varchar(max), @pContactItemRowPattern varchar(256), @pContactItemColumnPattern varchar(1000), @pContactItemColumnDeclaration varchar(1000)
SET NOCOUNT ON;
SELECT SUBSTRING(p.String, CHARINDEX('<StateWicId>', p.String) + 12, CHARINDEX('</StateWicId>', p.String) - CHARINDEX('<StateWicId>', p.String) - 12) AS STATEWICID,
       CAST(REPLACE(LEFT(SUBSTRING(p.String, CHARINDEX('<ContactDate>', p.String) + 13, 19), 19), 'T', ' ') AS datetime) AS CONTACTDATE,
       SUBSTRING(p.String, CHARINDEX('<MethodCode>', p.String) + 12, CHARINDEX('</MethodCode>', p.String) - CHARINDEX('<MethodCode>', p.String) - 12) AS CONTACTMETHOD,
       SUBSTRING(p.String, CHARINDEX('<TypeCode>', p.String) + 10, CHARINDEX('</TypeCode>', p.String) - CHARINDEX('<TypeCode>', p.String) - 10) AS CONTACTTYPE,
       CASE WHEN CHARINDEX('<CertStartDate>', p.String) > 0 THEN CAST(REPLACE(SUBSTRING(p.String, CHARINDEX('<CertStartDate>', p.String) + 15, 19), 'T', ' ') AS datetime) END AS CERTSTARTDATE,
       CASE WHEN CHARINDEX('<WICStatusCode>', p.String) > 0 THEN SUBSTRING(p.String, CHARINDEX('<WICStatusCode>', p.String) + 15, CHARINDEX('</WICStatusCode>', p.String) - CHARINDEX('<WICStatusCode>', p.String) - 15) END AS WICSTATUS,
       CASE WHEN CHARINDEX('<NoShow>true</NoShow>', p.String) > 0 THEN 'Y' ELSE 'N' END AS NOSHOW,
       CASE WHEN CHARINDEX('<Refused>true</Refused>', p.String) > 0 THEN 'Y' ELSE 'N' END AS REFUSED
INTO #contact
FROM dbo.SplitText(@pContactXml, '</EducationContact>') p WHERE CHARINDEX('<EducationContact>', p.String) > 0;
SELECT CAST(SUBSTRING(p.String, CHARINDEX('<TopicCode>', p.String) + 11, CHARINDEX('</TopicCode>', p.String) - CHARINDEX('<TopicCode>', p.String) - 11) AS int) AS TOPICCD
INTO #topic
FROM dbo.SplitText(@pContactItemXml, '</EducationContactItem>') p WHERE CHARINDEX('<TopicCode>', p.String) > 0;
DELETE FROM EDUCATIONCONTACTITEM
WHERE EXISTS (SELECT 1 FROM #contact c WHERE c.STATEWICID = EDUCATIONCONTACTITEM.STATEWICID AND c.CONTACTMETHOD = EDUCATIONCONTACTITEM.CONTACTMETHOD
              AND c.CONTACTTYPE = EDUCATIONCONTACTITEM.CONTACTTYPE AND (EDUCATIONCONTACTITEM.CONTACTDATE = c.CONTACTDATE OR EDUCATIONCONTACTITEM.CONTACTDATE = @pOriginalDate));
DELETE FROM EDUCATIONCONTACT
WHERE EXISTS (SELECT 1 FROM #contact c WHERE c.STATEWICID = EDUCATIONCONTACT.STATEWICID AND c.CONTACTMETHOD = EDUCATIONCONTACT.CONTACTMETHOD
              AND c.CONTACTTYPE = EDUCATIONCONTACT.CONTACTTYPE AND (EDUCATIONCONTACT.CONTACTDATE = c.CONTACTDATE OR EDUCATIONCONTACT.CONTACTDATE = @pOriginalDate));
INSERT INTO EDUCATIONCONTACT (STATEWICID, CONTACTDATE, CONTACTMETHOD, CONTACTTYPE, CERTSTARTDATE, WICSTATUS, NOSHOW, REFUSED, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM)
SELECT STATEWICID, CONTACTDATE, CONTACTMETHOD, CONTACTTYPE, CERTSTARTDATE, WICSTATUS, NOSHOW, REFUSED, @pModifyUserID, GETDATE(), @pModifyUserID, GETDATE() FROM #contact;
INSERT INTO EDUCATIONCONTACTITEM (STATEWICID, CONTACTDATE, CONTACTMETHOD, CONTACTTYPE, TOPICCD, CERTSTARTDATE, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM)
SELECT c.STATEWICID, c.CONTACTDATE, c.CONTACTMETHOD, c.CONTACTTYPE, t.TOPICCD, c.CERTSTARTDATE, @pModifyUserID, GETDATE(), @pModifyUserID, GETDATE()
FROM #contact c, #topic t;
DROP TABLE #contact;
DROP TABLE #topic;
