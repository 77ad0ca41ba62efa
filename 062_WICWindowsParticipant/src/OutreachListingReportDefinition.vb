' Describes the outreach agency listing report, binding the agency list through
' OutreachAgencyListingMapping (the same mapping the address labels use) to its layout.
Imports WIC.Reporting
Public Class OutreachListingReportDefinition
    Inherits TTXReportDefinition
    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\" + "rptOutReachAgencyListing.rpt"

    Public Sub New(ByVal outreachAgencyListItems As WIC.Utilities.OutreachAgencyListItems, _
                    ByVal reportParameters As IReportParameter())
        MyBase.Name = "Outreach Listing Report"
        MyBase.ReportPath = ReportName
        MyBase.Parameters = reportParameters
        MyBase.Data = outreachAgencyListItems
        MyBase.TTXTableMapping = New OutreachAgencyListingMapping
    End Sub
End Class
