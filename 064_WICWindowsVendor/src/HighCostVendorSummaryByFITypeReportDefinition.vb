' Defines the high cost vendor summary by food instrument type report; the caller supplies the
' data as a DataSet, the parameters, and the layout file name, which is joined to the Reports
' folder.
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.Reporting
Imports System.Text


Public Class HighCostVendorSummaryByFITypeReportDefinition : Inherits TTXReportDefinition

    Private Shared ReadOnly ReportLocation As String = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\").ToString()
    Private Shared ReportParameters() As IReportParameter

    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters() As IReportParameter, ByVal reportName As String)
        Try

            Dim ResourceManager As New ResourceManager()

            Name = "High cost vendor summary by Food Instrument Type report."
            ResourceManager = Nothing

            ' For example, reportName "Summary.rpt" yields BaseDirectory &
            ' "..\Reports\Summary.rpt"; whatever name is passed is used as given.
            ReportPath = ReportLocation & reportName
            Parameters = reportParameters
            Data = Dataset


        Catch Ex As Exception
            Throw Ex
        End Try

    End Sub
End Class
