' Defines the report on food instruments redeemed within five dollars of the maximum allowed,
' taking a prepared DataSet and parameters; the layout file is fixed, so the reportName argument
' does not change which file is opened.
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.Reporting
Imports System.Text

Public Class FIRedeemed5DollarMaxReportDefinition : Inherits TTXReportDefinition
    Private Shared ReadOnly ReportLocation As String = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\").ToString()
    Private Shared ReportParameters() As IReportParameter

    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters() As IReportParameter, ByVal reportName As String)
        Try

            Dim ResourceManager As New ResourceManager()

            Name = "FIRdmdWithin$5MaxAllowed Report"
            ResourceManager = Nothing

            ' ReportLocation already ends in a backslash, so the file name is simply appended.
            ReportPath = ReportLocation & "FIRdmdWithin$5MaxAllowed.rpt"
            Parameters = reportParameters
            Data = Dataset


        Catch Ex As Exception
            Throw Ex
        End Try

    End Sub
End Class
