-- uspUpdateEBTIssuanceCrossRef: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- After an EBT issuance (009 EBTIssuance.CleanUpEBTIssuanceCrossRef; F5 Issue Benefits at a clinic that issues EBT,
-- 050 FoodInstrumentsManager.SaveEBTIssuanceCrossrefs, once a cross-reference): the issuance number the processor was
-- sent under is tied to the benefit set saved for it.
-- Parameters: @FoodInstrumentSetID int, @IssuanceNumber int
SET NOCOUNT ON;
UPDATE EBTISSUANCECROSSREF
SET FOODINSTRUMENTSETID = @FoodInstrumentSetID, MODIFYDTTM = GETDATE()
WHERE EBTISSUANCENBR = @IssuanceNumber;
