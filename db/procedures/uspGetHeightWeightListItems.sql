-- uspGetHeightWeightListItems: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The height and weight measurements (ANTHROPCONTACT) of a participant taken from @pStartDate through the day
-- @pEndDate, oldest first (055 ParticipantManager.GetHeightWeightListItems, for the participant summary). The caller
-- reads every column as a value, so empty measurements come as 0 and an unknown position as not recumbent.
-- Parameters: @pStateWicId varchar(8), @pStartDate datetime, @pEndDate datetime
SET NOCOUNT ON;
SELECT MEASUREMENTDATE, IFNULL(LENGTHINCHES, 0) AS LengthInInches, IFNULL(LENGTHEIGHTHS, 0) AS LengthEights,
       IFNULL(WEIGHTPOUNDS, 0) AS WeightPounds, IFNULL(WEIGHTOUNCES, 0) AS WeightOunces, IFNULL(RECUMBENT, 'N') AS Recumbent
FROM ANTHROPCONTACT
WHERE STATEWICID = @pStateWicId
  AND MEASUREMENTDATE >= @pStartDate AND MEASUREMENTDATE < DATEADD(day, 1, @pEndDate)
ORDER BY MEASUREMENTDATE;
