' Builds the Corporate Store report definition over a CorporateStores collection, choosing between
' two layout files that share the same data, parameters and row mapping.
Imports WIC.Vendor
Imports WIC.Reporting
Imports System.Text

Public Class CorporateStoreListingReportDefinition : Inherits TTXReportDefinition

    Private Shared ReadOnly ReportName As String = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\CorporateStore.rpt").ToString()
    Private Shared ReadOnly RedemptionReportName As String = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\CorporateStoreRedemption.rpt").ToString()

    Sub New(ByVal corporateStores As CorporateStores, ByVal reportParameters() As IReportParameter, ByVal flag As Boolean)
        Name = "Corporate Store"
        ' flag False selects CorporateStore.rpt and flag True selects
        ' CorporateStoreRedemption.rpt, so one class serves both layouts.
        If Not flag Then
            ReportPath = ReportName
        Else
            ReportPath = RedemptionReportName
        End If

        Parameters = reportParameters
        Me.Data = corporateStores
        TTXTableMapping = New CorporateStoreListingReportMapping()
    End Sub

End Class
