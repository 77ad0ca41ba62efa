-- ClinicIsOffline: a scalar function of the local (MIMETO) database that the SQL Server stand-in (stubs/SqlServer)
-- puts in place of each call dbo.ClinicIsOffline(agencyId, serviceSiteId), from this file. 'Y' when the clinic is
-- flagged offline on this server (OfflineClinicFlag, IsOffline = '1'), else 'N'; 022 SystemManager.ClinicIsOffline
-- reads it when the session manager and the programs decide the clinic's status.
-- Parameters: @AgencyID, @ServiceSiteID
CASE WHEN EXISTS (SELECT 1 FROM OfflineClinicFlag WHERE AgencyID = @AgencyID AND ServiceSiteID = @ServiceSiteID AND IsOffline = '1') THEN 'Y' ELSE 'N' END
