' Describes the outreach listing report, passing its name, report file, parameter and the given
' agencies to the base constructor, then attaching the listing field mapping.
Imports WIC.Reporting
Imports WIC.Utilities

Namespace WIC.AgencyOutreach
Public Class AgencyListingReportDefinition
    Inherits TTXReportDefinition

#Region "Constants"
    ''' <summary>
    ''' Built once per process, from a Reports folder one level above the application's base
    ''' directory.
    ''' </summary>
    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\rptAgencyListingReport.rpt"
    Private Shared ReadOnly ReportParameters() As IReportParameter = New IReportParameter() {New ReportParameter("parReportName", "Outreach Listing Report")}
#End Region

    Public Sub New(ByVal outreachAgencies As OutreachAgencies)
        MyBase.New("Outreach Listing Report", ReportName, ReportParameters, outreachAgencies)
        TTXTableMapping = New AgencyListingReportMapping
    End Sub

End Class
End Namespace
