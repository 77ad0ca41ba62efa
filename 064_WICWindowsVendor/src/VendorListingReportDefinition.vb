' Configures one of two vendor listing reports over the same VendorListings data and mapping; the
' shared constructor keeps only the reports folder, and the instance constructor picks the file
' name from a flag.
Imports WIC.Vendor
Imports Wic.Reporting

Public Class VendorListingReportDefinition
    Inherits TTXReportDefinition

#Region "Report Constants"

    Shared ReadOnly ReportName As String

#End Region

#Region "Constructor"

    Shared Sub New()
        Dim loadLocation As New System.Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        ' Holds the folder only and ends in a backslash, so a file name can be concatenated to it
        ' directly.
        ReportName = loadLocation.Append("..\Reports\").ToString()
    End Sub

    Public Sub New(ByVal VendorListings As WIC.Vendor.VendorListings, ByVal reportParameters As IReportParameter(), ByVal isByVendorId As Boolean)
        ' True selects the numeric layout (rptVendorListingNumeric.rpt) and false the alphabetic
        ' one (VendorListingAlpha.rpt); the name and the path always change together.
        If isByVendorId Then
            MyBase.Name = "Vendor Listing - Numeric by Vendor ID Report"
            MyBase.ReportPath = ReportName & "rptVendorListingNumeric.rpt"
        Else
            MyBase.Name = "Vendor Listing - Alphabetic by Vendor Name Report"
            MyBase.ReportPath = ReportName & "VendorListingAlpha.rpt"
        End If
        MyBase.Parameters = reportParameters
        MyBase.Data = VendorListings
        MyBase.TTXTableMapping = New VendorListingReportMapping
    End Sub

#End Region

End Class
