-- uspDeleteBFCounselorContactTopics: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this
-- file. Deletes the breastfeeding counselor contacts' uses of one contact topic (@BFContactTopicId), before the topic
-- itself is deleted (055 ParticipantManager.DeleteBFContactTopic; 066 frmBFContactTopics deletes a topic).
-- Parameters: @BFContactTopicId varchar(20)
SET NOCOUNT ON;
DELETE FROM BFCOUNSELORCONTACTTOPIC WHERE BFCONTACTTOPICID = CAST(@BFContactTopicId AS int);
