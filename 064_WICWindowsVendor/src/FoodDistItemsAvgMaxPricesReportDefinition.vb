' Defines the Food Distribution Items average and maximum prices report; the caller picks the
' layout file through reportName, which is appended to the shared Reports folder path.
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.Reporting
Imports System.Text
Public Class FoodDistItemsAvgMaxPricesReportDefinition : Inherits TTXReportDefinition

    Private Shared ReadOnly ReportLocation As String = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\").ToString()
    Private Shared ReportParameters() As IReportParameter

    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters() As IReportParameter, ByVal reportName As String)
        Try

            Name = "Food Distribution Items – Average And Maximum Prices"

            ReportPath = ReportLocation & reportName
            Parameters = reportParameters
            ' The DataSet is passed through as is, and no table mapping is set here.
            Data = Dataset


        Catch Ex As Exception
            Throw Ex
        End Try

    End Sub
End Class
