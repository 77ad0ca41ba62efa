' Defines the High Cost Food Instruments report over a DataSet prepared by the caller, pointing at
' the fixed HighCostFI.rpt layout and passing the parameter array through; exceptions raised while
' setting these base properties go back to the caller.
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.Reporting
Imports System.Text
Public Class HighCostFoodInstrumentsReportDefinition : Inherits TTXReportDefinition
    Private Shared ReadOnly ReportLocation As String = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\HighCostFI.rpt").ToString()
    Private Shared ReportParameters() As IReportParameter

    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters() As IReportParameter)
        Try

            Dim ResourceManager As New ResourceManager()
            Name = "HighCostFoodInstruments"
            ResourceManager = Nothing
            ' ReportLocation here is a full file path, not a folder, so nothing is appended to it.
            ReportPath = ReportLocation
            Parameters = reportParameters
            Data = Dataset
        Catch Ex As Exception
            Throw Ex
        End Try
    End Sub
End Class
