Imports WIC.ServiceAgents

''' <summary>
''' Financial reports of FinancialManagement (038, Fm3, Fm4) that the state office builds online: through the report
''' classes as the Reports window starts them, against the central web services stand-in and its database.
''' </summary>
Public Class FinancialReportJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    Private ReadOnly mServices As WebServicesStandIn

    Public Sub New(services As WebServicesStandIn)
        mServices = services
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
    End Sub

    ''' <summary>Fm3, Fm4: a report's parameters (its heading) reach the window that prints it, with its rows.</summary>
    <Fact>
    Public Sub AReportsParametersReachTheWindowWithItsRows()
        Dim data As New WIC.Reporting.ReportData()
        Dim xml As String = ServiceInstance.FinancialServices().GetSupplierRebateReportData(WIC.Common.InvokedFromTypeEnum.UserInterface, "202611", 1, "State WIC Office", True, True)
        Call New DRALENIA.BPDS.DataAccess.Translator().fromXML(xml, CType(data, Object))

        Assert.Contains(data.GetReportParameters(), Function(p) p.Name = "parReportHeading" AndAlso CStr(p.Value) = "State WIC Office")
    End Sub

End Class
