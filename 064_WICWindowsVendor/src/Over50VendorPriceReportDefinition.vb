' Defines the Over50VendorPrice report over a DataSet built by the caller; the layout name is
' fixed to Over50VendorPrice.rpt in the Reports folder, and the reportName argument does not
' affect it.
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.Reporting
Imports System.Text

Public Class Over50VendorPriceReportDefinition : Inherits TTXReportDefinition

    Private Shared ReadOnly ReportLocation As String = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\").ToString()
    Private Shared ReportParameters() As IReportParameter

    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters() As IReportParameter, ByVal reportName As String)
        Try

            Name = "Over50VendorPrice Report"
            ReportPath = ReportLocation & "Over50VendorPrice.rpt"
            Parameters = reportParameters
            ' No table mapping is assigned; the DataSet goes to the base class as Data.
            Data = Dataset
        Catch Ex As Exception
            Throw Ex
        End Try
    End Sub
End Class
