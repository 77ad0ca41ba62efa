' Defines the report on food instruments redeemed within 85 percent of the maximum allowed, from a
' prepared DataSet and parameters; the layout name is fixed, so the reportName argument has no
' effect on the path.
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.Reporting
Imports System.Text

Public Class FIRedeemed85PercentMaxReportDefinition : Inherits TTXReportDefinition
    Private Shared ReadOnly ReportLocation As String = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\").ToString()
    Private Shared ReportParameters() As IReportParameter

    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters() As IReportParameter, ByVal reportName As String)
        Try

            Dim ResourceManager As New ResourceManager()

            Name = "FIRdmdWithin85pctMaxAllowed Report"
            ResourceManager = Nothing

            ' ReportLocation ends in a backslash, giving BaseDirectory &
            ' "..\Reports\FIRdmdWithin85pctMaxAllowed.rpt".
            ReportPath = ReportLocation & "FIRdmdWithin85pctMaxAllowed.rpt"
            Parameters = reportParameters
            Data = Dataset


        Catch Ex As Exception
            Throw Ex
        End Try

    End Sub
End Class
