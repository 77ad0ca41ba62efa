' Defines the Small Volume Vendors report from a DataSet, parameters and a caller-chosen layout
' file name that is appended to the Reports folder path.
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.Reporting
Imports System.Text

Public Class SmallVolumeVendorsReportDefinition : Inherits TTXReportDefinition

    Private Shared ReadOnly ReportLocation As String = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\").ToString()
    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters() As IReportParameter, ByVal reportName As String)
        Try

            Name = "Small Volume Vendors Report"

            ' For example, reportName "X.rpt" gives BaseDirectory & "..\Reports\X.rpt".
            ReportPath = ReportLocation & reportName
            Parameters = reportParameters
            Data = Dataset


        Catch Ex As Exception
            Throw Ex
        End Try

    End Sub
End Class
