' Defines the Redemption Change report by joining the fixed RedemptionChange.rpt layout with a
' DataSet and parameters from the caller; no row mapping is set, so the DataSet is used as is.
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.Reporting
Imports System.Text

Public Class RedemptionChangeDefinition : Inherits TTXReportDefinition
    ''' <summary>
    ''' Resolved once for the class and shared by every instance.
    ''' </summary>
    Private Shared ReadOnly ReportName As String = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\RedemptionChange.rpt").ToString()
    Private Shared ReportParameters() As IReportParameter

    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters() As IReportParameter)
        Try

            Name = "Redemption Change"
            ReportPath = ReportName
            Parameters = reportParameters
            Data = Dataset


        Catch Ex As Exception
            Throw Ex
        End Try

    End Sub
End Class
