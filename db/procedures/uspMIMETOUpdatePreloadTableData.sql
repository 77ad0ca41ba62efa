-- uspMIMETOUpdatePreloadTableData: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this
-- file. On SQL Server it refreshes the tables prepared for the local servers' downloads after clinics or configuration
-- groups change (047 ProcessMIMETOPreloadTableDataUpdates); this database keeps no such prepared tables (a local
-- server's download is not made here), so there is nothing to refresh.
-- Parameters: @IncludeImagesForMIMETOClinicsChanged varchar(1), @IncludeImagesForSkeletonClinicsChanged varchar(1), @AlertsChanged varchar(1), @CertHistoryNumberOfCertificationsChanged varchar(1), @HouseholdHistoryChanged varchar(1), @TransferHistoryChanged varchar(1), @BenefitHistoryLastXCertificationsChanged varchar(1)
SET NOCOUNT ON;
