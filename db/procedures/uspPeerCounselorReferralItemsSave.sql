-- uspPeerCounselorReferralItemsSave: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Saves a breastfeeding peer counselor referral and its reasons (055 ParticipantManager.SavePeerCounselorReferral;
-- F1 folder's Nutrition Education tab > Add Peer Counselor Referral / Edit, 062 frmPeerCounselorReferral):
-- @pContactXml is the XML of a PeerCounselorReferrals data set (one <PeerCounselorReferral> element), @pContactItemXml
-- that of its PeerCounselorReferralItems (one <PeerCounselorReferralItem> a reason, RefDictExternalID of the
-- PEERCOUNSELORREFER list), elements named as the business objects' properties. They go to the tables that
-- ParticipantManager.GetPeerCounselorReferrals reads back (PEERCOUNSELORREFERRAL, PEERCOUNSELORREFERRALITEM). The
-- member's referral saved before under @pOriginalDate (or at the new date) is replaced, with its reasons. The row and
-- column patterns and declarations change nothing here.
-- Parameters: @pModifyUserID varchar(20), @pOriginalDate datetime, @pContactXml varchar(max), @pContactRowPattern varchar(256), @pContactColumnPattern varchar(1000), @pContactColumnDeclaration varchar(1000), @pContactItemXml varchar(max), @pContactItemRowPattern varchar(256), @pContactItemColumnPattern varchar(1000), @pContactItemColumnDeclaration varchar(1000)
SET NOCOUNT ON;
SELECT SUBSTRING(p.String, CHARINDEX('<StateWicId>', p.String) + 12, CHARINDEX('</StateWicId>', p.String) - CHARINDEX('<StateWicId>', p.String) - 12) AS STATEWICID,
       CAST(REPLACE(LEFT(SUBSTRING(p.String, CHARINDEX('<ReferralDate>', p.String) + 14, 19), 19), 'T', ' ') AS datetime) AS REFERRALDATE,
       CASE WHEN CHARINDEX('<CertStartDate>', p.String) > 0 AND CHARINDEX('<CertStartDate>0001-', p.String) = 0 THEN CAST(REPLACE(SUBSTRING(p.String, CHARINDEX('<CertStartDate>', p.String) + 15, 19), 'T', ' ') AS datetime) END AS CERTSTARTDATE
INTO #referral
FROM dbo.SplitText(@pContactXml, '</PeerCounselorReferral>') p WHERE CHARINDEX('<PeerCounselorReferral>', p.String) > 0;
SELECT SUBSTRING(p.String, CHARINDEX('<RefDictExternalID>', p.String) + 19, CHARINDEX('</RefDictExternalID>', p.String) - CHARINDEX('<RefDictExternalID>', p.String) - 19) AS REFDICTEXTERNALID
INTO #reason
FROM dbo.SplitText(@pContactItemXml, '</PeerCounselorReferralItem>') p WHERE CHARINDEX('<RefDictExternalID>', p.String) > 0;
DELETE FROM PEERCOUNSELORREFERRALITEM
WHERE EXISTS (SELECT 1 FROM #referral r WHERE r.STATEWICID = PEERCOUNSELORREFERRALITEM.STATEWICID
              AND (PEERCOUNSELORREFERRALITEM.REFERRALDATE = r.REFERRALDATE OR PEERCOUNSELORREFERRALITEM.REFERRALDATE = @pOriginalDate));
DELETE FROM PEERCOUNSELORREFERRAL
WHERE EXISTS (SELECT 1 FROM #referral r WHERE r.STATEWICID = PEERCOUNSELORREFERRAL.STATEWICID
              AND (PEERCOUNSELORREFERRAL.REFERRALDATE = r.REFERRALDATE OR PEERCOUNSELORREFERRAL.REFERRALDATE = @pOriginalDate));
INSERT INTO PEERCOUNSELORREFERRAL (STATEWICID, REFERRALDATE, CERTSTARTDATE, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM)
SELECT STATEWICID, REFERRALDATE, CERTSTARTDATE, @pModifyUserID, GETDATE(), @pModifyUserID, GETDATE() FROM #referral;
INSERT INTO PEERCOUNSELORREFERRALITEM (STATEWICID, REFERRALDATE, REFDICTEXTERNALID, CERTSTARTDATE, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM)
SELECT r.STATEWICID, r.REFERRALDATE, x.REFDICTEXTERNALID, r.CERTSTARTDATE, @pModifyUserID, GETDATE(), @pModifyUserID, GETDATE()
FROM #referral r, #reason x;
DROP TABLE #referral;
DROP TABLE #reason;
