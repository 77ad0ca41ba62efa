-- uspMIMETO_ClinicsGetAllByAgencyIDServiceSiteID: a stored procedure that the SQL Server stand-in (stubs/SqlServer)
-- runs from this file. The MIMETO clinic of a service site (022 SystemManager.SaveServiceSite adds one when none is).
-- Parameters: @AgencyID varchar(3), @ServiceSiteID varchar(3)
SET NOCOUNT ON;
SELECT * FROM MIMETO_Clinics WHERE AgencyID = @AgencyID AND ServiceSiteID = @ServiceSiteID;
