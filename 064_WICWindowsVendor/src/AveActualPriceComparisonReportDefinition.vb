' Defines the Average Actual Price Comparison report by pointing the base class at its layout file
' and handing over a DataSet built by the caller, the parameters and the matching table mapping;
' any failure in these assignments is rethrown to the caller.
Imports System.Text
Imports WIC.Vendor
Imports WIC.Reporting

Public Class AveActualPriceComparisonReportDefinition : Inherits TTXReportDefinition

    Private Shared ReadOnly ReportLocation As String = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\AverageActualPriceComparison.rpt").ToString()
    Private Shared ReportParameters() As IReportParameter

    Public Sub New(ByVal data As DataSet, ByVal reportParameters() As IReportParameter)
        Try

            Name = "Average Actual Price Comparison"
            ReportPath = ReportLocation
            Parameters = reportParameters
            Me.Data = data
            TTXTableMapping = New AveActualPriceComparisonMappings()
        Catch Ex As Exception
            Throw Ex
        End Try
    End Sub
End Class
