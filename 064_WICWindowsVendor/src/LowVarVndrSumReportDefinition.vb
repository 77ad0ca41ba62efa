' Defines the Low Variance Vendor Summary report over a DataSet built by the caller, pointing the
' base class at the fixed LowVarVndrSum.rpt layout and passing the parameters through; errors
' during setup are rethrown.
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.Reporting
Imports System.Text
Public Class LowVarVndrSumReportDefinition : Inherits TTXReportDefinition

    Private Shared ReadOnly ReportLocation As String = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\LowVarVndrSum.rpt").ToString()
    Private Shared ReportParameters() As IReportParameter

    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters() As IReportParameter)
        Try

            Dim ResourceManager As New ResourceManager()
            Name = "Low Variance Vendor Summary"
            ResourceManager = Nothing
            ' ReportLocation already names the layout file, so it is assigned without anything
            ' appended.
            ReportPath = ReportLocation
            Parameters = reportParameters
            Data = Dataset
        Catch Ex As Exception
            Throw Ex
        End Try
    End Sub
End Class
