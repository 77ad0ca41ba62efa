Imports WIC.Reporting

''' <summary>
''' definitions for the FI Reconciliation Report
''' </summary>
Public Class FIReconciliationExcReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition

    ''' <summary>
    ''' sets the reportlocation name
    ''' </summary>
    Shared ReadOnly ReportLocation As String

    Shared ReportParameters() As IReportParameter

    Shared Sub New()
        Dim pathBuilder As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory())
        ' With a base directory such as "...\bin\", this yields
        ' "...\bin\..\Reports\FIReconciliationExc.rpt".
        ReportLocation = pathBuilder.Append("..\Reports\FIReconciliationExc.rpt").ToString()
    End Sub

    ''' <summary>
    ''' Constructor  
    ''' </summary>
    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters As IReportParameter())
        Try
            Dim resMgr As New WIC.Common.ResourceManager
            Me.Name = resMgr.GetString(20061)

            resMgr = Nothing

            Me.ReportPath = ReportLocation
            Me.Parameters = reportParameters
            Me.Data = Dataset
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
