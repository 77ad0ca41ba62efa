' Defines the Random Food Instrument Sample report over a DataSet prepared by the caller; the
' layout is always RandomFISample.rpt in the Reports folder, whatever reportName is passed.
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.Reporting
Imports System.Text
Public Class RandomFITypeSampleReportDefinition : Inherits TTXReportDefinition

    Private Shared ReadOnly ReportLocation As String = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\").ToString()
    Private Shared ReportParameters() As IReportParameter

    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters() As IReportParameter, ByVal reportName As String)
        Try

            Dim ResourceManager As New ResourceManager()

            Name = "Random Food Instrument Sample Report"
            ResourceManager = Nothing
            ' The folder path ends in a backslash, giving BaseDirectory &
            ' "..\Reports\RandomFISample.rpt".
            ReportPath = ReportLocation & "RandomFISample.rpt"
            Parameters = reportParameters
            Data = Dataset
        Catch Ex As Exception
            Throw Ex
        End Try

    End Sub
End Class
