' Defines the Pre-Payment Edit Cost Savings report, pointing at the fixed
' PrePaymentEditCostSavings.rpt layout and handing the caller's DataSet and parameter array to the
' base class; setup failures are rethrown.
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.Reporting
Imports System.Text
Public Class PrePaymentEditCostSavingsReportDefinition : Inherits TTXReportDefinition

    Private Shared ReadOnly ReportLocation As String = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\PrePaymentEditCostSavings.rpt").ToString()
    Private Shared ReportParameters() As IReportParameter

    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters() As IReportParameter)
        Try

            Dim ResourceManager As New ResourceManager()
            Name = "PrePaymentEditCostSavings"
            ResourceManager = Nothing
            ' ReportLocation already includes the file name, so it serves as the report path
            ' unchanged.
            ReportPath = ReportLocation
            Parameters = reportParameters
            Data = Dataset
        Catch Ex As Exception
            Throw Ex
        End Try
    End Sub
End Class
