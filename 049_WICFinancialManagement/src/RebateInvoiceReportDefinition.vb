Imports WIC.Reporting

''' <summary>
''' definitions for the rebate invoice report
''' </summary>
Public Class RebateInvoiceReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition

    ''' <summary>
    ''' sets the reportlocation name
    ''' </summary>
    Shared ReadOnly ReportLocation As String

    Shared ReportParameters() As IReportParameter

    Shared Sub New()
        Dim pathBuilder As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory())
        ' Every instance shares this one resolved path for the life of the process.
        ReportLocation = pathBuilder.Append("..\Reports\RebateInvoicePrint.rpt").ToString()
    End Sub

    ''' <summary>
    ''' Constructor  
    ''' </summary>
    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters As IReportParameter())
        Try
            Dim resMgr As New WIC.Common.ResourceManager
            Me.Name = resMgr.GetString(20071)


            resMgr = Nothing

            Me.ReportPath = ReportLocation
            Me.Parameters = reportParameters
            Me.Data = Dataset
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
