' WicServicesStandIn: a plain stand-in of the central web services server for this project's runs and tests.
' Operations.DirectDistributionServices: the direct-distribution operations that no manager method serves as the client
' calls them, written from their callers (001 DirectDistribution, 062 FoodCenterUPCReportInvoker), on the central
' database through 048's classes: the food distributed (DIRFoodDistributionManager, which fills a DataSet given to it)
' and the counter's system configuration (the rows SystemConfiguration saves, and their saving).

Imports WIC.DirectDistribution

Namespace Global.WicServicesStandIn.Operations

    Public Class DirectDistributionServices
        Inherits WIC.Common.BusinessManagerBase

        ''' <summary>062 FoodCenterUPCReportInvoker: the food distributed in the range, by agency and clinic, detail or summary.</summary>
        Public Function GetDIRFoodDistributed(ByVal fromDate As String, ByVal toDate As String, ByVal agencyId As String, ByVal serviceSiteId As String, ByVal IncludeDetail As Boolean, ByVal IncludeSummary As Boolean) As DataSet
            Dim data As New dsDIRFoodDistributed()
            Call New DIRFoodDistributionManager(data).LoadDIRFoodDistributed(fromDate, toDate, agencyId, serviceSiteId, IncludeDetail, IncludeSummary)
            Return data
        End Function

        ''' <summary>001 SystemConfigurationManager: the counter's point-of-sale and scale settings.</summary>
        Public Function GetSystemConfiguration() As DataSet
            Dim data As New dsSystemConfiguration()
            Try
                DBHelper.FillTable("select * from DirectDistributionConfiguration", CType(data.DirectDistributionConfiguration, DataTable))
            Finally
                DBHelper.DatabaseConnection.Close()
            End Try
            Return data
        End Function

        ''' <summary>001 frmConfigureSystems: the counter's settings saved (SystemConfiguration inserts a new row, updates one read), read back.</summary>
        Public Function SaveSystemConfiguration(ByVal dsXML As dsSystemConfiguration) As DataSet
            Call New SystemConfiguration(dsXML).SaveSystemConfigurationItems()
            Return GetSystemConfiguration()
        End Function

    End Class

End Namespace
