' Builds the redemption history report definition from the report file path, the caller's
' parameters, the RedemptionHistoryItems data and the mapping that ties them together.
Imports WIC.Vendor
Imports WIC.Reporting
Imports System.IO
Imports WIC.Common

Public Class VendorRedemptionHistoryReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition

    ''' <summary>
    ''' Computed once per application domain; a base directory of X\bin\ resolves to
    ''' X\Reports\VendorRedemptionHistory.rpt.
    ''' </summary>
    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory() & "..\Reports\VendorRedemptionHistory.rpt"

    ' Create an instance of the TTXReportDefinition.
    ' Load report Path, parameters & mapping into structure
    Public Sub New(ByVal redemptionHistoryItems As WIC.Vendor.RedemptionHistoryItems, _
                   ByVal reportParameters As WIC.Reporting.IReportParameter())

        Me.Name = "Vendor Redemption Output"
        Me.ReportPath = ReportName
        Me.Parameters = reportParameters
        Me.Data = redemptionHistoryItems
        Me.TTXTableMapping = New VendorRedemptionHistoryReportMapping
    End Sub
End Class
