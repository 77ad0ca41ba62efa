-- uspSurveyItemIsInUse: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- How many participants' survey answers (MEMBEROTHINFO, one caption and value a question slot 1-6) use the state use
-- question or answer, or the local use question or answer, given (055 ParticipantManager.SurveyItemIsInUse; 062
-- frmManageSurveyQuestion locks an edited question's category while it is in use: WicRefUtil's state use questions
-- send @pStateUseCaptionID, WicSystemAdmin's local use questions @pLocalUseCaptionID). Each ID not sent (NULL) matches
-- nothing; above zero: in use.
-- Parameters: @pStateUseCodeID int, @pStateUseCaptionID int, @pLocalUseCodeID int, @pLocalUseCaptionID int
SET NOCOUNT ON;
SELECT COUNT(*)
FROM MEMBEROTHINFO m
WHERE @pStateUseCaptionID IN (m.STATECAPTIONID1, m.STATECAPTIONID2, m.STATECAPTIONID3, m.STATECAPTIONID4, m.STATECAPTIONID5, m.STATECAPTIONID6)
   OR @pStateUseCodeID IN (m.STATEVALUEID1, m.STATEVALUEID2, m.STATEVALUEID3, m.STATEVALUEID4, m.STATEVALUEID5, m.STATEVALUEID6)
   OR @pLocalUseCaptionID IN (m.LOCALCAPTIONID1, m.LOCALCAPTIONID2, m.LOCALCAPTIONID3, m.LOCALCAPTIONID4, m.LOCALCAPTIONID5, m.LOCALCAPTIONID6)
   OR @pLocalUseCodeID IN (m.LOCALVALUEID1, m.LOCALVALUEID2, m.LOCALVALUEID3, m.LOCALVALUEID4, m.LOCALVALUEID5, m.LOCALVALUEID6);
