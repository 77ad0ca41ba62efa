' Configures the report of vendors lacking an on-site visit: the shared constructor fixes the
' VendorsNoOnSiteVisit18Months.rpt path once, and each instance binds the visit list items, the
' caller's parameters and a new on-site visit table mapping.
Imports WIC.Vendor
Imports Wic.Reporting

''' <summary>
''' Definition Class for the Vendor Onsite Visit Report.
''' </summary>
Public Class VendorOnsiteVisitReportDefintion
    Inherits TTXReportDefinition
#Region "Class Constants"

    Shared ReadOnly ReportName As String

#End Region

#Region "Constructors"

    Shared Sub New()
        Dim loadLocation As New System.Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        ReportName = loadLocation.Append("..\Reports\VendorsNoOnSiteVisit18Months.rpt").ToString()
    End Sub

    ''' <summary>
    ''' Sets report configuration (ReportName, ReportPath, DataObject).
    ''' </summary>
    Public Sub New(ByVal vendorOnsiteVisitListItems As VendorOnsiteVisitListItems, ByVal reportParameters As IReportParameter() _
        )

        ' This is only the display name; the file that is opened comes from ReportPath.
        MyBase.Name = "Vendor On-Site Visit"
        MyBase.ReportPath = ReportName

        MyBase.Parameters = reportParameters
        MyBase.Data = vendorOnsiteVisitListItems
        MyBase.TTXTableMapping = New VendorOnsiteVisitReportMapping

    End Sub

#End Region
End Class
