' Configures the vendor complaint report: the report file path is fixed once by the shared
' constructor, and each instance binds the complaint list items, the caller's parameters and a
' complaint table mapping to the base definition.
Imports WIC.Vendor
Imports Wic.Reporting
Imports System.Text

Public Class VendorComplaintReportDefinition
    Inherits TTXReportDefinition
#Region "Class Constants"

    Shared ReadOnly ReportName As String

#End Region

#Region "Constructors"

    Shared Sub New()
        Dim loadLocation As New System.Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        ReportName = loadLocation.Append("..\Reports\VendorComplaintReport.rpt").ToString()
    End Sub
    Public Sub New(ByVal vendorComplaintReportListItems As VendorComplaintReportListItems, ByVal reportParameters As IReportParameter() _
        )

        MyBase.Name = "Vendor Complaint"
        MyBase.ReportPath = ReportName

        MyBase.Parameters = reportParameters
        MyBase.Data = vendorComplaintReportListItems
        ' Created fresh for each definition, so no mapping object is shared between reports.
        MyBase.TTXTableMapping = New VendorComplaintReportMapping

    End Sub

#End Region
End Class
