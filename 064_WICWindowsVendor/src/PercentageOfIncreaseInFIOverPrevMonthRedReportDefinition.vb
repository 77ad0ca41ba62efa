' Defines the report on the percentage increase in food instruments over the previous month's
' redemptions, using the fixed PercentOfIncrease.rpt layout with a DataSet and parameters from the
' caller.
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.Reporting
Imports System.Text

Public Class PercentageOfIncreaseInFIOverPrevMonthRedReportDefinition : Inherits TTXReportDefinition

    Private Shared ReadOnly ReportLocation As String = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\PercentOfIncrease.rpt").ToString()
    Private Shared ReportParameters() As IReportParameter

    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters() As IReportParameter)
        Try

            Dim ResourceManager As New ResourceManager()
            Name = "PercentOfIncrease"
            ResourceManager = Nothing
            ' A full file path rather than a folder, so no file name is appended.
            ReportPath = ReportLocation
            Parameters = reportParameters
            Data = Dataset
        Catch Ex As Exception
            Throw Ex
        End Try
    End Sub
End Class
