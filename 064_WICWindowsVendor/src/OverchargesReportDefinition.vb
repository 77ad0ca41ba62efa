' Defines the Overcharges report, pairing the fixed Overcharges.rpt layout with a DataSet and
' parameter array supplied by the caller; any exception while setting the base properties is
' rethrown.
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.Reporting
Imports System.Text
Public Class OverchargesReportDefinition : Inherits TTXReportDefinition

    Private Shared ReadOnly ReportLocation As String = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\Overcharges.rpt").ToString()
    Private Shared ReportParameters() As IReportParameter

    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters() As IReportParameter)
        Try

            Dim ResourceManager As New ResourceManager()
            Name = "Overcharges"
            ResourceManager = Nothing
            ' ReportLocation is already the full layout path, so it is assigned directly.
            ReportPath = ReportLocation
            Parameters = reportParameters
            Data = Dataset

        Catch Ex As Exception
            Throw Ex
        End Try

    End Sub
End Class
