' Configures the vendor-by-county report: the shared constructor computes the ByCounty.rpt path
' and builds a one-entry title parameter array once, and each instance binds the county list
' items, the caller's parameters and a county table mapping.
Imports WIC.Vendor
Imports Wic.Reporting
Imports System.Text

Public Class VendorByCountyReportDefinition
    Inherits TTXReportDefinition
#Region "Report Constants"

    Shared ReadOnly ReportName As String

    Shared ReadOnly ReportParameters As IReportParameter()

#End Region

#Region "Constructor"

    Shared Sub New()
        Dim loadLocation As New System.Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        ReportName = loadLocation.Append("..\Reports\ByCounty.rpt").ToString()
        ReportParameters = New IReportParameter() { _
                 New ReportParameter("parReportName", "Vendor By County Report") _
             }
    End Sub

    Public Sub New(ByVal VendorByCountyListItems As VendorByCountyListItems, ByVal reportParameters As IReportParameter() _
)
        MyBase.Name = "Vendor By County Report"
        MyBase.ReportPath = ReportName
        MyBase.Parameters = reportParameters
        MyBase.Data = VendorByCountyListItems
        ' A new mapping object is created for each definition, so no two definitions share one.
        MyBase.TTXTableMapping = New VendorByCountyReportMappings
    End Sub

#End Region

End Class
