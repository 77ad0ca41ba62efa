-- uspParticipantGetMemberOtherInfo: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The member's answers to the state-use and local-use questions (MEMBEROTHINFO, the row 055
-- ParticipantManager.SaveHousehold writes for each new member): 055 ParticipantManager.GetMemberOtherInfo, which
-- GetParticipant / GetParticipantWithAlerts call when the folder loads a participant, reads the first row into a
-- MemberOtherInfo by column name (ObjectTranslator.toBusinessObject; a NULL leaves the property 0). No row: the
-- member has no other info (the manager returns Nothing and the demographics tab shows no answers).
-- @pAgencyId and @pWicStatus name the member's agency and WIC status the folder asks for (the questions shown are
-- those of the agency and status, see ctlDemographics LoadStateUse/LoadLocalUse); the answers are the member's own,
-- so the row is found by @pStateWicId alone.
-- Parameters: @pStateWicId varchar(8), @pAgencyId varchar(3), @pWicStatus varchar(1)
SET NOCOUNT ON;
SELECT o.STATEWICID AS StateWicId,
       o.STATECAPTIONID1 AS StateCaptionIdOne, o.STATEVALUEID1 AS StateValueIdOne,
       o.STATECAPTIONID2 AS StateCaptionIdTwo, o.STATEVALUEID2 AS StateValueIdTwo,
       o.STATECAPTIONID3 AS StateCaptionIdThree, o.STATEVALUEID3 AS StateValueIdThree,
       o.STATECAPTIONID4 AS StateCaptionIdFour, o.STATEVALUEID4 AS StateValueIdFour,
       o.STATECAPTIONID5 AS StateCaptionIdFive, o.STATEVALUEID5 AS StateValueIdFive,
       o.STATECAPTIONID6 AS StateCaptionIdSix, o.STATEVALUEID6 AS StateValueIdSix,
       o.LOCALCAPTIONID1 AS LocalCaptionIdOne, o.LOCALVALUEID1 AS LocalValueIdOne,
       o.LOCALCAPTIONID2 AS LocalCaptionIdTwo, o.LOCALVALUEID2 AS LocalValueIdTwo,
       o.LOCALCAPTIONID3 AS LocalCaptionIdThree, o.LOCALVALUEID3 AS LocalValueIdThree,
       o.LOCALCAPTIONID4 AS LocalCaptionIdFour, o.LOCALVALUEID4 AS LocalValueIdFour,
       o.LOCALCAPTIONID5 AS LocalCaptionIdFive, o.LOCALVALUEID5 AS LocalValueIdFive,
       o.LOCALCAPTIONID6 AS LocalCaptionIdSix, o.LOCALVALUEID6 AS LocalValueIdSix,
       o.UPDATERECORD AS UpdateRecord, o.CREATEUSERID AS CreateUserId, o.CREATEDTTM AS CreateDate,
       o.MODIFYUSERID AS ModifyUserId, o.MODIFYDTTM AS ModifyDate
FROM MEMBEROTHINFO o
WHERE o.STATEWICID = @pStateWicId;
