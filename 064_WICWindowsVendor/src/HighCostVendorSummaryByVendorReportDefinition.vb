' Defines the High Cost Vendor Summary by Vendor report; the DataSet and parameters come straight
' from the caller, and the layout file is chosen by the caller through reportName.
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.Reporting
Imports System.Text
Public Class HighCostVendorSummaryByVendorReportDefinition : Inherits TTXReportDefinition

    Private Shared ReadOnly ReportLocation As String = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\").ToString()
    Private Shared ReportParameters() As IReportParameter

    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters() As IReportParameter, ByVal reportName As String)
        Try

            Dim ResourceManager As New ResourceManager()

            Name = "High Cost Vendor Summary by Vendor Report"
            ResourceManager = Nothing

            ' The folder path ends in a backslash, so reportName should be a bare file name such
            ' as "X.rpt"; a null or empty name leaves only the folder path.
            ReportPath = ReportLocation & reportName
            Parameters = reportParameters
            Data = Dataset


        Catch Ex As Exception
            Throw Ex
        End Try

    End Sub
End Class
