-- uspGetVendorCertificationSteps: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The authorization steps as the typed data set dsVendorCertificationSteps (table CertificationSteps) holds them
-- (059 VendorManager.GetVendorCertificationSteps; the web service's GetVendorCertificationSteps for 064
-- frmVendorCertificationSteps and frmGenericVendorCertificationStep): the step's event type goes to EventID, or to
-- FollowupEventID when the step is completed by a follow-up (IsFollowup 'Y'), the way SaveVendorCertificationSteps
-- splits them; Active from 'Y'/'N'; InUse when some vendor has completed the step (the list then lets it not be
-- deleted or retyped).
-- Parameters: (none)
SET NOCOUNT ON;
SELECT s.StepID, s.Description AS Name,
       CASE WHEN s.IsFollowup = 'Y' THEN NULL ELSE s.EventTypeID END AS EventID,
       CASE WHEN s.IsFollowup = 'Y' THEN s.EventTypeID ELSE NULL END AS FollowupEventID,
       s.Priority,
       CAST(CASE WHEN s.Active = 'Y' THEN 1 ELSE 0 END AS bit) AS Active,
       CAST(CASE WHEN EXISTS (SELECT 1 FROM VendorCompletedCertificationSteps c WHERE c.StepID = s.StepID) THEN 1 ELSE 0 END AS bit) AS InUse
FROM VendorCertificationSteps s
ORDER BY s.Priority, s.StepID;
